Namespace BCP
    ''' <summary>
    ''' Contract for setting up types of area, key activities, requirements and category weights.
    ''' Every implementing class must supply each member, so a signature change here breaks each
    ''' implementation until it matches.
    ''' </summary>
    Public Interface IPlanContinuidadNegocio

#Region "Administrar Tipo de Area"

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los tipos o clases de area de una empresa
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>DataSet con las áreas encontradas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarTiposDeAreaPorEmpresa(ByVal idEmpresa As Integer) As DsTipoArea

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Busca un tipo de area dado su identificador
        ''' </summary>
        ''' <param name="idTipoArea">Identificador del tipo de area</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con el dato hallado</returns>       
        ''' -------------------------------------------------------------
        Function BuscarTipoAreaPorIdentificador(ByVal idTipoArea As Integer,
                                                ByVal idEmpresa As Integer) As DsTipoArea

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Busca un tipo de area dado su descripcion
        ''' </summary>
        ''' <param name="descripcionTipoArea">Descripcion del tipo de area</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con el dato hallado</returns>       
        ''' -------------------------------------------------------------
        Function BuscarTipoAreaPorDescripcion(ByVal descripcionTipoArea As String,
                                              ByVal idEmpresa As Integer) As DsTipoArea

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los datos asociados a un tipo de area dado su 
        ''' identificador
        ''' </summary>
        ''' <param name="idTipoArea">Identificador del tipo de area a consultar</param>
        ''' <returns>Retorna un DataSet con los datos encontrados</returns>
        ''' -------------------------------------------------------------
        Function ConsultarTipoDeAreaPorId(ByVal idTipoArea As Integer) As DsTipoArea

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Guarda los datos asociados a un tipo de area
        ''' </summary>
        ''' <param name="tipoArea">Datos asociados al tipo de Area</param>
        ''' -------------------------------------------------------------
        Function GuardarTipoArea(ByVal tipoArea As DsTipoArea)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las áreas que se han relacionado con un tipo o clase de área
        ''' </summary>
        ''' <param name="idTipoArea">Identificador del tipo de area</param>
        ''' <returns>Retorna un DataSet con las areas consultadas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarAreasAsociadasATipoArea(ByVal idTipoArea As Integer) As DsAreaOrganizacional

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Elimina la relación entre un area y un tipo de area
        ''' </summary>
        ''' <param name="idArea">Identificador del Area</param>
        ''' -------------------------------------------------------------
        Sub EliminarRelacionTipoAreaArea(ByVal idArea As Integer)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las areas que no tienen asociado un tipo o clase de 
        ''' area
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idTipoArea">Identificador del tipo de area</param>
        ''' <returns>Retorna un DataSet con las areas consultadas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarAreasDeEmpresaSinAsociarATipoArea(ByVal idEmpresa As Integer, _
                                                            ByVal idTipoArea As Integer) As DsAreaOrganizacional

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Establece una relacion entre un área y un tipo de área
        ''' </summary>
        ''' -------------------------------------------------------------
        Sub EstablecerRelacionTipoAreaArea(ByVal idArea As Integer, ByVal idTipoArea As Integer)

#End Region

#Region "Administrar Actividad Clave"

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las actividades claves de una empresa dado su identificador
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con las actividades encontradas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarActividadesCriticasPorEmpresa(ByVal idEmpresa As Integer) As DsActividadCritica
                
        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Busca una actividad clave dado su identificador
        ''' </summary>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con la actividad clave encontrada</returns>
        ''' -------------------------------------------------------------
        Function ConsultarActividadCriticaPorIdentificadorParaBusqueda(ByVal idActividadCritica As Integer, _
                                                                       ByVal idEmpresa As Integer) As DsActividadCritica

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Busca una actividad clave de una empresa dada su descripcion
        ''' </summary>
        ''' <param name="descripcionActividad">Descripcion de la actividad clave</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con las actividades encontradas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarActividadCriticaPorDescripcionParaBusqueda(ByVal descripcionActividad As String, _
                                                                     ByVal idEmpresa As Integer) As DsActividadCritica

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los datos asociados a una actividad clave dado su identificador
        ''' </summary>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' <returns>Retorna un DataSet con la actividad clave a consultar</returns>
        ''' -------------------------------------------------------------
        Function ConsultarActividadCriticaPorId(ByVal idActividadCritica As Integer) As DsActividadCritica

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Guarda los datos asociados a una actividad clave
        ''' </summary>
        ''' <param name="actividad">Datos asociados a la actividad clave a guardar</param>
        ''' -------------------------------------------------------------
        Function GuardarActividadCritica(ByVal actividad As DsActividadCritica)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las areas asociadas a una actividad clave
        ''' </summary>
        ''' <param name="idActividadCritica">Identificador de una actividad clave</param>
        ''' <returns>Retorna un DataSet con las areas asociada a una actividad clave</returns>
        ''' -------------------------------------------------------------
        Function ConsultarAreasAsociadasAActividadClave(ByVal idActividadCritica As Integer) As DsActividadArea

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las areas de una empresa que no estan asociadas a una actividad
        ''' clave
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' <returns>Retorna un DsAreaOrganizacional con las areas encontradas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarAreasDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As DsAreaOrganizacional

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Establece la relacion entre un area y una actividad clave
        ''' </summary>
        ''' <param name="idArea">Identificador del area</param>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' -------------------------------------------------------------
        Sub EstablecerRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Elimina la relacion entre un area y una actividad clve
        ''' </summary>
        ''' <param name="idArea">Identificador del area</param>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' -------------------------------------------------------------
        Sub EliminarRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las areas de una empresa que tienen asociado un tipo
        ''' de area
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DsAreaOrganizacional con las areas de la empresa encontradas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarAreasConTipoAreaAsociadaPorEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional

#End Region

#Region "Administrar Requerimentos de BCP"

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Guarda el modelo de riesgo al administrador requerimiento bcp
        ''' </summary>
        ''' <param name="modeloRiesgoBcp">Datos asociados al modelo de riesgo para
        ''' ser guardados</param>
        ''' -------------------------------------------------------------
        Sub GuardarSeleccionModeloRiesgoParaBCP(ByVal modeloRiesgoBcp As DsModRiesgo)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las categorias de una empresa
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con las categorias encontradas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarCategoriasPorEmpresaAndSeleccionadasParaBcp(ByVal idEmpresa As Integer) As DsCategoriaBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Guarda las categorias que se han seleccionado para un Plan de Continuidad
        ''' de Negocio
        ''' </summary>
        ''' <param name="categorias">Categorias seleccionadas a guardar</param>
        ''' -------------------------------------------------------------
        Sub GuardarCategoriasSeleccionadasParaBcp(ByVal categorias As DsCategoriaBcp)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los requerimientos de BCP de una empresa dado su
        ''' identificador
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con los requerimientos encontrados</returns>
        ''' -------------------------------------------------------------
        Function ConsultarRequerimientosAVerificarPorEmpresa(ByVal idEmpresa As Integer) As DsRequerimientoBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Busca un requerimiento dado su identificador y el empresa a la que 
        ''' pertenece
        ''' </summary>
        ''' <param name="idRequerimientoBcp">Identificador del requerimiento</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna el DataSet con los requerimientos encontrados</returns>
        ''' -------------------------------------------------------------
        Function BuscarRequerimientoPorIdentificadorAndPorEmpresa(ByVal idRequerimientoBcp As Integer, _
        ByVal idEmpresa As Integer) As DsRequerimientoBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Busca un requerimiento dada su descripcion y la empresa a la que pertenece
        ''' </summary>
        ''' <param name="descripcionRequerimiento">Descripción del requeriminento a buscar</param>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' -------------------------------------------------------------
        Function BuscarRequerimientoPorDescripcion(ByVal descripcionRequerimiento As String, _
        ByVal idEmpresa As Integer) As DsRequerimientoBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los datos asociados a un requerimento dado su identificador
        ''' </summary>
        ''' <param name="idRequerimientoBcp">Identificador del requerimiento a consultar</param>
        ''' <returns>Retorna un DataSet con el requerimiento encontrado</returns>
        ''' -------------------------------------------------------------
        Function ConsultarRequerimientoAVerificarPorId(ByVal idRequerimientoBcp As Integer) As DsRequerimientoBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Guarda los datos asociado a un requerimento
        ''' </summary>
        ''' <param name="requerimiento">Datos asociados al requerimiento</param>
        ''' -------------------------------------------------------------
        Function GuardarRequerimiento(ByVal requerimiento As DsRequerimientoBcp)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta las categorias de riesgo que han sido seleccionadas 
        ''' para un plan
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DataSet con las categorias de riesgo a consultar </returns>
        ''' -------------------------------------------------------------
        Function ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(ByVal idEmpresa As Integer) As DsCategoriaBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Guarda el peso asignado de una categoria a un requerimiento
        ''' </summary>
        ''' <param name="pesosCategorias">Pesos de categorias a asignar a un requerimiento</param>
        ''' -------------------------------------------------------------
        Sub GuardarAsignacionDePesosACategorias(ByVal pesosCategorias As DsRequerimientoCategoria)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta el peso asignado a una categoria y requerimientoBcp
        ''' ya asociado
        ''' </summary>
        ''' <param name="idRequerimientoBcp">Identificador del requerimento</param>
        ''' <param name="idCategoriaBcp">Identificador de la categoria de BCP</param>
        ''' <returns>Retornala un DataSet con las categorias de riesgo consultadas</returns>
        ''' -------------------------------------------------------------
        Function ConsultarPesoCategoriaPorIdCategoriaBcpAndIdRequerimientoBCP(ByVal idRequerimientoBcp As Integer, ByVal idCategoriaBcp As Integer) As DsRequerimientoCategoria

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los pesos asignados a los requerimientos de una empresa
        ''' seleccionados previamente 
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <returns>Retorna un DsRequerimientoCategoria con los datos de la empresa</returns>
        ''' -------------------------------------------------------------
        Function ConsultarPesosAsignadosARequerimientosPorCategoria(ByVal idEmpresa As Integer) As DsRequerimientoCategoria

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los requerimientos de BCP que han sido asociados a una
        ''' actividad clave
        ''' </summary>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' <returns>Retorna un DataSet con los requerimientos encontrados</returns>
        ''' -------------------------------------------------------------
        Function ConsultarRequerimientosAsociadosAActividadClave(ByVal idActividadCritica As Integer) As DsRequerimientoBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Elimina la relación entre un requerimento y una actividad clave
        ''' </summary>
        ''' <param name="idRequerimientoBcp">Identificador del requerimiento</param>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' -------------------------------------------------------------
        Sub EliminarRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los requerimientos de BCP de una empresa que no se han
        ''' relacionado con una actividad clave
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' <returns>Retorna un DsRequerimientoBcp con los requerimientos encontrados</returns>
        ''' -------------------------------------------------------------
        Function ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Establece la relacion entre un requerimento y una actividad clave
        ''' </summary>
        ''' <param name="idRequerimientoBcp">Identificador del requerimiento</param>
        ''' <param name="idActividadCritica">Identificador de la actividad clave</param>
        ''' -------------------------------------------------------------
        Sub EstablecerRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer)

        ''' -------------------------------------------------------------
        ''' <summary>
        ''' Consulta los datos asociados a una categoria de Bcp 
        ''' </summary>
        ''' <param name="idCategoriaBcp">Identificador de la categoria del Bcp </param>
        ''' <returns>Retorna un DataSet con el resultado de la consulta</returns>
        ''' -------------------------------------------------------------
        Function ConsultarDatosCategoriaPorIdParaBcp(ByVal idCategoriaBcp As Integer) As DsCategoriaBcp

#End Region

    End Interface

End Namespace
