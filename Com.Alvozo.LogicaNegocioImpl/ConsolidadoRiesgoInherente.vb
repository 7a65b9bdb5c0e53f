Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Every member of this class picks one of three managers and passes its arguments on unchanged.
''' The managers are the process manager, the category manager and the area manager. The manager is
''' chosen by the first grouping named in the method, not by the type returned, so a method
''' returning DsEstudio may still go to the category manager. The class has no fields, so any state
''' or caching lives in the managers.
''' </summary>
Public Class ConsolidadoRiesgoInherente : Implements IConsolidadoRiesgoInherente

    ''' <summary>
    ''' Metodo encargado de consultar el Consolidado general de riesgo inherente para 
    ''' proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa As Integer) As DsEstudio Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso

        ' The manager is fetched through getInstance on every call and never kept in a field. This
        ' class therefore adds no state of its own and has nothing to reset between calls.
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()

        ' The DataSet is returned exactly as the manager gives it, with no check here for Nothing
        ' or for empty tables. Any exception the manager raises also reaches the caller, because
        ' nothing in this class catches it.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el Consolidado de riesgo inherente por categoria 
    ''' de un proceso
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(idEstudio As Integer) As DsCategoriaRiesgo Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()

        ' At the second level the process path moves from the company to a single study, so the
        ' company is no longer passed on.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(idEstudio)


    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por amenazas 
    ''' de una categoria
    ''' </summary>
    ''' <param name="idEstudioCategoria">Identificador del proceso y categoria</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(idEstudioCategoria As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()

        ' Only one identifier is forwarded at this third level of the process path. The category
        ' and area paths each pass two identifiers to reach their threat level.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(idEstudioCategoria)


    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por categoria
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(idEmpresa As Integer) As DsCategoriaRiesgo Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()

        ' The category manager receives the company identifier directly, just as the process and
        ' area managers do for their general queries.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(idEmpresa)


    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por proceso 
    ''' para una categoria
    ''' </summary>
    ''' <param name="idCategoriaRiesgo">Identificador de la categoria</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo As Integer) As DsEstudio Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()

        ' Although the result is a DsEstudio, this query belongs to the category manager. The
        ' grouping starts at the category and drills down into its processes.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por amenazas 
    ''' para un proceso
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <param name="idCategoriaRiesgo">Inentificador de la categoria</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(idEstudio As Integer, idCategoriaRiesgo As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()

        ' The threat level under the category path takes both the study and the category, in that
        ' order. The process path reaches the same level with a single identifier.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(idEstudio, idCategoriaRiesgo)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por area
    ''' </summary>
    ''' <param name="idEmpresa">Inentificador de la Empresa</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa As Integer) As DsAreaOrganizacional Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()

        ' General area consolidation is keyed by company alone, the same as the general process
        ' and category queries. Only the drill-downs below it add more identifiers.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por categoria 
    ''' de area
    ''' </summary>
    ''' <param name="idArea">Identificador de la area</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(idArea As Integer, idEmpresa As Integer) As DsCategoriaRiesgo Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria

        ' The area drill-down to categories still needs the company, unlike the process
        ' drill-down, which needs only the study.
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()

        ' The area comes first and the company second, as in this method's own signature. Keep
        ' that order, because two Integer identifiers can be exchanged without any compile error.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(idArea, idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por amenaza de
    ''' una categoria
    ''' </summary>
    ''' <param name="idCategoria">Identificador de la categoria</param>
    ''' <param name="idArea">Identificador del area</param>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria As Integer, idArea As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea =
            GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()
        ' The arguments go on as idCategoria, idArea, the reverse of the other area queries, which
        ' list the area first. Both are Integer, so a swapped pair still compiles and simply
        ' queries a different category and area.
        Return gestorConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria, idArea)
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por tipo de 
    ''' proceso para procesos
    ''' </summary>
    ''' <param name="idTipoProceso">Identidficador de tipo de proceso</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(idTipoProceso As Integer, idEmpresa As Integer) As DsEstudio Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso


        ' The process manager serves both the general and the process-type consolidation, so
        ' changes to its process queries affect both.
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()

        ' Process type comes first and company second, the opposite of the profile queries below.
        ' The order must match the manager's signature exactly, since the compiler cannot tell the
        ' two Integer values apart.
        Return gestorConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(idTipoProceso, idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por tipo de 
    ''' proceso para categorias de procesos
    ''' </summary>
    ''' <param name="idTipoProceso">Identificador de tipo de proceso</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(idTipoProceso As Integer, idEmpresa As Integer) As DsCategoriaRiesgo Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()

        ' The category manager handles this process-type query because the rows are grouped by
        ' category, not by process.
        Return gestorConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(idTipoProceso, idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por proceso
    ''' para categorias
    ''' </summary>
    ''' <param name="idCategoriaRiesgo">Identificador de la categoria de riesgo</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo As Integer, idTipoProceso As Integer) As DsEstudio Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()

        ' Category comes before process type here, the reverse of the consolidated process-type
        ' queries above, which start with the process type.
        Return gestorConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo, idTipoProceso)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por tipo de
    ''' proceso para areas
    ''' </summary>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(idTipoProceso As Integer, idEmpresa As Integer) As DsAreaOrganizacional Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()

        ' Process type then company, the same order as the other consolidated process-type
        ' queries.
        Return gestorConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(idTipoProceso, idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por tipo de 
    ''' proceso para areas
    ''' </summary>
    ''' <param name="idArea">Identificador del area</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(idArea As Integer, idTipoProceso As Integer, idEmpresa As Integer) As DsCategoriaRiesgo Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()

        ' The order here is area, process type, company. It differs from the threat query below,
        ' which puts the category first and drops the company.
        Return gestorConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(idArea, idTipoProceso, idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el consolidado de riesgo inherente por tipo de 
    ''' proceso para categorias del organizacional
    ''' </summary>
    ''' <param name="idCategoria">Identificador de la categoria</param>
    ''' <param name="idArea">Identificador del area</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria As Integer, idArea As Integer, idTipoProceso As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas

        ' This drill-down takes no company argument. The category, area and process type are the
        ' only filters passed on.
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()

        ' The order idCategoria, idArea, idTipoProceso follows the general area-and-category
        ' threats query, with the process type added last.
        Return gestorConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria, idArea, idTipoProceso)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el perfil de riesgo inherente general por proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(idEmpresa As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherenteGeneralPorProceso

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()

        ' Every profile query returns the same DsRangoPeridaPerfil type. Only the manager and
        ' method called decide whether rows are grouped by process, category or area.
        Return gestorConsolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(idEmpresa)

    End Function

    ''' <summary>
    ''' Metodo encargado de consulstar el perfil de riesgo inherente por tipo de proceso
    ''' por proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idTipoProceso">Identificador de tipo de proceso</param>
    Public Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(idEmpresa As Integer, idTipoProceso As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso


        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()

        ' The profile queries take the company before the process type, while the consolidated
        ' process-type queries take the process type first. Mixing the two orders would pass
        ' silently, because both values are Integer.
        Return gestorConsolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(idEmpresa, idTipoProceso)

    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el perfil de riesgo inherente general por 
    ''' categoria
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(idEmpresa As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()
        ' The local variable only holds the result until it is returned. Nothing is done to it, so
        ' inlining it would not change behaviour.
        Dim res As DsRangoPeridaPerfil = gestorConsolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(idEmpresa)
        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el perfil de riesgo inherente por tipo de proceso
    ''' para categorias
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proeso</param>
    Public Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(idEmpresa As Integer, idTipoProceso As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()
        ' The company comes first and the process type second, matching the other profile queries
        ' and not the consolidated ones.
        Dim res As DsRangoPeridaPerfil = gestorConsolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(idEmpresa, idTipoProceso)

        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el perfil de riesgo inherente general por area
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    Public Function ConsultarPerfilDeRiesgoInherenteGeneralPorArea(idEmpresa As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherenteGeneralPorArea

        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()
        Dim res As DsRangoPeridaPerfil = gestorConsolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorArea(idEmpresa)
        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar el perfil de riesgo inherente por tipo de proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    Public Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(idEmpresa As Integer, idTipoProceso As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoInherente.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()
        ' Same company, process type order as the process and category profile variants, so the
        ' three calls stay interchangeable apart from the manager.
        Dim res As DsRangoPeridaPerfil = gestorConsolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(idEmpresa, idTipoProceso)

        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar los rangos de perdida segun el nivel para el
    ''' proceso
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    Public Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(idEstudio As Integer, idNivel As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoInherente.ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()
        ' Loss ranges for a process are keyed by idEstudio then idNivel. The category and area
        ' versions also keep the level in second place.
        Dim res As DsRangoPerdidaEstudio = gestorConsolidado.ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(idEstudio, idNivel)
        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar los rangos de perdida segun el nivel para la 
    ''' categoria
    ''' </summary>
    ''' <param name="idCategoria">Identificador del categoria</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    Public Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria(idCategoria As Integer, idNivel As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoInherente.ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()
        ' The category takes the first position that idEstudio holds in the process version. The
        ' level stays second.
        Dim res As DsRangoPerdidaEstudio = gestorConsolidado.ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria(idCategoria, idNivel)

        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar los rangos de perdida segun el nivel para el area
    ''' </summary>
    ''' <param name="idArea">Identificador del area</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    Public Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea(idArea As Integer, idNivel As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoInherente.ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()
        ' Area loss ranges come from the area manager, even though the result type is the same
        ' DsRangoPerdidaEstudio used for processes and categories.
        Dim res As DsRangoPerdidaEstudio = gestorConsolidado.ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea(idArea, idNivel)
        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar los rangos de perdida segun el nivel para una 
    ''' categoria de un proceso
    ''' </summary>
    ''' <param name="idCategoria">Identificador de la categoria</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    ''' <param name="idtipoProceso">Identificador de tipo de proceso</param>
    Public Function ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria(idCategoria As Integer, idNivel As Integer, idtipoProceso As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoInherente.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()
        ' The process-type variant keeps the level second and appends idtipoProceso last, so it
        ' lines up with the plain category query above it.
        Dim res As DsRangoPerdidaEstudio = gestorConsolidado.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria(idCategoria, idNivel, idtipoProceso)

        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar los rangos de perdida segun el nivel para un area
    ''' de la organizacion
    ''' </summary>
    ''' <param name="idArea">Identificador del area</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    Public Function ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteArea(idArea As Integer, idNivel As Integer, idTipoProceso As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoInherente.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteArea
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()
        ' The area variant follows the same layout: area, level, then process type.
        Dim res As DsRangoPerdidaEstudio = gestorConsolidado.ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteArea(idArea, idNivel, idTipoProceso)

        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar las amenazas asociadas a para un 
    ''' rango de perdida segun el nivel de riesgo inherente en un proceso
    ''' </summary>
    ''' <param name="idRango">Identificador del rango de perdida</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    ''' <param name="idEstudio">Identificador del proceso</param>
    Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(idRango As Integer, idNivel As Integer, idEstudio As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIProceso.getInstance()
        ' The threat queries for a loss range always put idRango first and idNivel second, then
        ' the grouping identifier. The process-type variants add idTipoProceso at the end.
        Dim res As DsEstudioAmenaza = gestorConsolidado.ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(idRango, idNivel, idEstudio)

        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar las amenazas asaciadas a una rango de perdida 
    ''' segun el nivel de riesgo inherente para una categoria
    ''' </summary>
    ''' <param name="idRango">Identificador de rango de perdida</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    ''' <param name="idCategoria">Identificador de categoria</param>
    Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoria(idRango As Integer, idNivel As Integer, idCategoria As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoria
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()
        ' The category sits third, where the process version has idEstudio. The range and level
        ' positions stay fixed.
        Dim res As DsEstudioAmenaza = gestorConsolidado.ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoria(idRango, idNivel, idCategoria)
        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar las amenazas asociadas a un rango para el area
    ''' </summary>
    ''' <param name="idRango">Identificador del rango de perdida</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    ''' <param name="idArea">Identificador de la area</param>
    Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYArea(idRango As Integer, idNivel As Integer, idArea As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYArea
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()
        ' The area is the third argument here. A category or study identifier placed in that
        ' position would compile and return unrelated threats.
        Dim res As DsEstudioAmenaza = gestorConsolidado.ConsultarAmenazasAsociadasARangoPerdidaYNivelYArea(idRango, idNivel, idArea)
        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar las amenazas asociadas a un rango para una
    ''' categoria y su tipo de proceso
    ''' </summary>
    ''' <param name="idRango">Identificador del rango de perdida</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    ''' <param name="idCategoria">Identificador de la categoria</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoriaYTipoProceso(idRango As Integer, idNivel As Integer, idCategoria As Integer, idTipoProceso As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoriaYTipoProceso
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria = GestorConsolidadoRiesgoInherente.GestorConsolidadoRICategoria.getInstance()
        ' Four Integer arguments are forwarded in declaration order. Exchanging any two would
        ' compile and return threats for a different range, level, category or type.
        Dim res As DsEstudioAmenaza = gestorConsolidado.ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoriaYTipoProceso(idRango, idNivel, idCategoria, idTipoProceso)

        Return res
    End Function

    ''' <summary>
    ''' Metodo encargado de consultar las amenazas asociadas a un rango para un area y
    ''' tipo de proceso
    ''' </summary>
    ''' <param name="idRango">Identificador del rango de perdida</param>
    ''' <param name="idNivel">Identificador del nivel</param>
    ''' <param name="idArea">Identificador del area</param>
    ''' <param name="idTipoProceso">Identificador del tipo de proceso</param>
    Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYAreaYTipoProceso(idRango As Integer, idNivel As Integer, idArea As Integer, idTipoProceso As Integer) As DsEstudioAmenaza Implements IConsolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYAreaYTipoProceso
        Dim gestorConsolidado As GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea = GestorConsolidadoRiesgoInherente.GestorConsolidadoRIArea.getInstance()
        ' This uses the same four-argument layout as the category version, with the area in third
        ' place and the process type last.
        Dim res As DsEstudioAmenaza = gestorConsolidado.ConsultarAmenazasAsociadasARangoPerdidaYNivelYAreaYTipoProceso(idRango, idNivel, idArea, idTipoProceso)

        Return res
    End Function

End Class
