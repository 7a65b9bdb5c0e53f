Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl.GestorConsolidadoRiesgoResidual
''' <summary>
''' This class sits in front of three data managers. Process-grouped queries go to
''' GestorCononsolidadoRRProceso, category-grouped ones to GestorConsolidadoRRCategoria, and
''' area-grouped ones to GestorConsolidadoRRArea, including the variants filtered by process
''' type. The class holds no fields and adds no logic. Every result, empty or not, and every
''' exception comes straight from the manager.
''' </summary>
Public Class ConsolidadoRiesgoResidual
    Implements IConsolidadoRiesgoResidual

#Region "Generalizados por PROCESOS"
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Proceso
    ''' y
    ''' Perdida Estimada por Nivel de Riesgo del Proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProceso(ByVal idEmpresa As Integer) As DsEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorProceso
        ' The manager is obtained on every call rather than held in a field, so this class
        ' keeps no state between requests. idEmpresa is passed on unchecked, and any existence
        ' or range check happens in the manager.
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(idEmpresa)
    End Function
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Proceso/Categoria de Riesgo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' Both arguments are positional Integers, so swapping idEmpresa and idEstudio compiles
        ' without warning. The order must match the manager's signature.
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(idEmpresa, idEstudio)
    End Function
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Proceso/Categoria de Riesgo/Amenaza
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la Categoria de Riesgo</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' idEstudio goes before idCategoriaRiesgo here, which is the reverse of the
        ' category-grouped three-level query. Keep each call in the order its own manager
        ' expects.
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(idEmpresa, idEstudio, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por nivel de riesgo organizadas por un criterio dado del Consolidado del Riesgo Residual por Proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    Public Function ConsultarAmenazasPorNivelRRProceso(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRProceso
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' DsRangoPeridaPerfil and DsRangoPerdidaEstudio are separate typed DataSets despite
        ' the similar names. The "Amenazas" queries in this class take and return the first,
        ' and the loss-range queries for a single level return the second.
        Return gestor.ConsultarAmenazasPorNivelRRProceso(idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica de la perdida organizada por un criterio dado del Consolidado del Riesgo Residual por Proceso
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasRangosDePerdidaPorNivelRRProceso
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' The manager method is ConsultarAmenazasPorRangosDePerdidaPorNivelRRProceso, with
        ' "Por" after "Amenazas", unlike the public name. If either side is renamed, this
        ' pairing has to be kept by hand.
        Return gestor.ConsultarAmenazasPorRangosDePerdidaPorNivelRRProceso(datosConsulta)
    End Function
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Proceso/Rangos de Perdida
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idNivel">Identificador del Nivel de Riesgo</param>
    Public Function ConsultarRangosDePerdidaPorNivelRRProceso(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoResidual.ConsultarRangosDePerdidaPorNivelRRProceso
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' idNivel picks a single risk level, so one call returns the loss ranges of that level
        ' only.
        Return gestor.ConsultarRangosDePerdidaPorNivelRRProceso(idEmpresa, idEstudio, idNivel)
    End Function

#End Region

#Region "Generalizados por CATEGORIAS DE RIESGO"
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo de la Categoria de Riesgo
    ''' y
    ''' Perdida Estimada por Nivel de Riesgo de la Categoria de Riesgo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(ByVal idEmpresa As Integer) As DsCategoriaRiesgo Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo de la Categoria de Riesgo/Proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la Categoria de Riesgo</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' Unlike the process-grouped two-level query, this one takes no idEstudio. The
        ' category id alone narrows the result.
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(idEmpresa, idCategoriaRiesgo)
    End Function
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo de la Categoria de Riesgo/Proceso/Amenaza
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la Categoria de Riesgo</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' The order here is (idEmpresa, idCategoriaRiesgo, idEstudio). The process-grouped
        ' three-level query takes idEstudio before idCategoriaRiesgo. All three are Integer,
        ' so mixing up the two orders still compiles and only changes which rows come back.
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(idEmpresa, idCategoriaRiesgo, idEstudio)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por nivel de riesgo organizadas por un criterio dado del Consolidado del Riesgo Residual por Categoria de Riesgo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    Public Function ConsultarAmenazasPorNivelRRCategoria(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRCategoria
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        Return gestor.ConsultarAmenazasPorNivelRRCategoria(idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por los rangos de perdida organizados por un criterio dado del Consolidado del Riesgo Residual por Categoria de Riesgo
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRCategoria(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasRangosDePerdidaPorNivelRRCategoria
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' The DataSet is passed on as received. Any filter value the manager reads must
        ' already be filled in by the caller.
        Return gestor.ConsultarAmenazasRangosDePerdidaPorNivelRRCategoria(datosConsulta)
    End Function
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo de la Categoria de Riesgo/Rango de Perdida
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la Categoria de Riesgo</param>
    ''' <param name="idNivel">Identificador del Nivel de Riesgo</param>
    Public Function ConsultarRangosDePerdidaPorNivelRRCategoria(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoResidual.ConsultarRangosDePerdidaPorNivelRRCategoria
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' The argument order is (idEmpresa, idCategoriaRiesgo, idNivel). The category id takes
        ' the place of idEstudio in the process variant.
        Return gestor.ConsultarRangosDePerdidaPorNivelRRCategoria(idEmpresa, idCategoriaRiesgo, idNivel)
    End Function
#End Region

#Region "Generalizados por Area"
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Area Organizacional
    ''' y
    ''' Perdida Estimada por Nivel de Riesgo del Area Organizacional
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorArea
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorArea(idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Area Organizacional/Categoria de Riesgo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idArea">Identificador del Area Organizacional</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idArea As Integer) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' idArea goes second, after idEmpresa. It plays the role idCategoriaRiesgo has in the
        ' category-grouped query.
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(idEmpresa, idArea)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Area Organizacional/Categoria de Riesgo/Amenaza
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idArea">Identificador del Area Organizacional</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la Categoria de Riesgo</param>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' idArea narrows to one area and idCategoriaRiesgo to one category inside it. Both are
        ' positional Integers, so their order must match the manager's.
        Return gestor.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(idEmpresa, idArea, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por nivel de riesgo organizadas por un criterio dado del Consolidado del Riesgo Residual por Area Organizacional
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    Public Function ConsultarAmenazasPorNivelRRArea(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRArea
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        Return gestor.ConsultarAmenazasPorNivelRRArea(idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica de la perdida organizada por un criterio dado del Consolidado del Riesgo Residual por Area
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRArea(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasRangosDePerdidaPorNivelRRArea
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' The DataSet is handed over unchanged. Filter values missing from it are not detected
        ' here.
        Return gestor.ConsultarAmenazasRangosDePerdidaPorNivelRRArea(datosConsulta)
    End Function

    ''' <summary>
    ''' Consultar la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Area Organizacional/Rangos de Perdida
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idArea">Identificador del Area Organizacional</param>
    ''' <param name="idNivel">Identificador del Nivel de Riesgo</param>
    Public Function ConsultarRangosDePerdidaPorNivelRRArea(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoResidual.ConsultarRangosDePerdidaPorNivelRRArea
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' idNivel picks a single risk level, so the result holds the loss ranges of that level
        ' for the given area only.
        Return gestor.ConsultarRangosDePerdidaPorNivelRRArea(idEmpresa, idArea, idNivel)
    End Function
#End Region

#Region "Generarizados por tipo de proceso por procesos"
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual Por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo de los Procesos
    ''' Perdida Estimada por Nivel de Riesgo de los proceoss
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idTipoMacroproceso">Identificador del tipo de proceso puede ser (1-EStrategico,2-Misional,3-Apoyo)</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso
        ' The process-type filter is another method on the same manager as the general process
        ' queries, not a separate manager. idTipoMacroproceso is not compared with the values
        ' listed above before it is passed on.
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(idEmpresa, idTipoMacroproceso)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual Por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo de la Categoria de los Procesos 
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' From this level down, the process-type queries take a typed DataSet instead of
        ' separate ids. The filter values travel inside it and nothing here fills in or checks
        ' them, so the caller must set every value the manager reads before the call.
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Nivel de Riesgo del Proceso/amenazas
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por nivel de riesgo organizadas por un criterio dado del Consolidado del Perfil de Riesgo Residual por Tipo de proceso por Proceso
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idTipoMacroproceso">Identificador del tipo de proceso puede ser (1-EStrategico,2-Misional,3-Apoyo)</param>
    Public Function ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRPorTipoProcesoProceso
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' This is the only query in this group besides the first that takes idTipoMacroproceso
        ' as a separate argument. The deeper levels read the process type from the DataSet
        ' instead.
        Return gestor.ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(idEmpresa, idTipoMacroproceso)
    End Function
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgos Residual por Nivel de Riesgo del Proceso/Rango de Perdida 
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarRangosDePerdidaPorNivelRRPorTipoProcesoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoResidual.ConsultarRangosDePerdidaPorNivelRRPorTipoProcesoProceso
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' The manager method is ConsultarRangosDePerdidaPorNivelRRPorTipoProceso, without the
        ' trailing "Proceso" of the public name. The category and area managers have their own
        ' variants, so the pairing cannot be inferred from the name alone.
        Return gestor.ConsultarRangosDePerdidaPorNivelRRPorTipoProceso(datosConsulta)
    End Function
    ''' <summary>
    ''' Consulta la adminsibilidad numerica de la perdida organizada por un criterio dado del Consolidado por Tipo de Proceso por Proceso
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRTipoProcesoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasRangosDePerdidaPorNivelRRTipoProcesoProceso
        Dim gestor As GestorCononsolidadoRRProceso = GestorCononsolidadoRRProceso.getInstance()
        ' The manager method is ConsultarAmenazasPorRangosDePerdidaPorNivelRRPorTipoProceso,
        ' which does not spell the same as the public name. Keep this mapping if either name
        ' changes.
        Return gestor.ConsultarAmenazasPorRangosDePerdidaPorNivelRRPorTipoProceso(datosConsulta)
    End Function
#End Region

#Region "Generarizados por tipo de proceso por categorias"
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo de la Categoria
    ''' y
    ''' Perdida Estimada por Nivel de Riesgo de la Categoria
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idTipoMacroproceso">Identificador del tipo de proceso puede ser (1-EStrategico,2-Misional,3-Apoyo)</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsCategoriaRiesgo Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' Only the manager differs from the process-type query grouped by process.
        ' idTipoMacroproceso passes through unchanged and is not validated here.
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(idEmpresa, idTipoMacroproceso)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo de la Categoria/Proceso
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' The process type and the drill-down keys must already be set in the DataSet, since
        ' this method sets none of them.
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo de la Categoria/Proceso/Amenaza
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por nivel de riesgo organizadas por un criterio dado del Consolidado del Riesgo Residual por Categoria de Riesgo por Tipo de Proceso (Apoyo.Misional,Estrategico)
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idTipoMacroproceso">Identificador del tipo de proceso puede ser (1-EStrategico,2-Misional,3-Apoyo)</param>
    Public Function ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        Return gestor.ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso(idEmpresa, idTipoMacroproceso)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por los rangos de perdida organizados por un criterio dado del Consolidado del Riesgo Residual por Categoria de Riesgo por Tipo de Proceso (Apoyo.Misional,Estrategico)
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasRangosDePerdidaPorNivelRRCategoriaPorTipoProceso
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' The DataSet is handed over as received. The result type is the same typed DataSet as
        ' the input.
        Return gestor.ConsultarAmenazasRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual Por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo de la Categoria/Rango de Perdida
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoResidual.ConsultarRangosDePerdidaPorNivelRRCategoriaPorTipoProceso
        Dim gestor As GestorConsolidadoRRCategoria = GestorConsolidadoRRCategoria.getInstance()
        ' The DataSet is handed over as received. Any missing level or process type is left
        ' for the manager to handle.
        Return gestor.ConsultarRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(datosConsulta)
    End Function
#End Region

#Region "Generalizados Por Tipo de proceso por areas"
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo del Area Organizacional
    ''' y
    ''' Perdida Estimada por Nivel de Riesgo del Area Organizacional
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idTipoMacroproceso">Identificador del tipo de proceso puede ser (1-EStrategico,2-Misional,3-Apoyo)</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsAreaOrganizacional Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' Only the manager differs from the process and category variants of this query.
        ' idTipoMacroproceso passes through unchanged.
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(idEmpresa, idTipoMacroproceso)
    End Function
    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo del Area Organizacional/Categoria de Riesgo
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual por Tipo de Proceos Apoyo,Misional,Estrategico/Nivel de Riesgo del Area Organizacional/Categoria de Riesgo/Amenaza
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        Return gestor.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica por nivel de riesgo organizadas por un criterio dado del Consolidado del Riesgo Residual de tipo de Proceso/Area Organizacional
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la Empresa</param>
    ''' <param name="idTipoMacroproceso">Identificador del tipo de proceso puede ser (1-EStrategico,2-Misional,3-Apoyo)</param>
    Public Function ConsultarAmenazasPorNivelRRPorTipoProcesoArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRPorTipoProcesoArea
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' The process type travels as a separate argument here. The area-level loss queries
        ' below read it from the DataSet.
        Return gestor.ConsultarAmenazasPorNivelRRPorTipoProcesoArea(idEmpresa, idTipoMacroproceso)
    End Function

    ''' <summary>
    ''' Consulta la informacion del Consolidado del Riesgo Residual Por Tipo de Proceso Apoyo,Misional,Estrategico/Nivel de Riesgo del Area Organizacional/Rango de Perdida 
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarRangosDePerdidaPorNivelRRAreaPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio Implements IConsolidadoRiesgoResidual.ConsultarRangosDePerdidaPorNivelRRAreaPorTipoProceso
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' The DataSet is passed on as received. Filter values are neither set nor checked
        ' here.
        Return gestor.ConsultarRangosDePerdidaPorNivelRRAreaPorTipoProceso(datosConsulta)
    End Function

    ''' <summary>
    ''' Consulta la adminsibilidad numerica de la perdida organizada por un criterio dado del Consolidado del Riesgo Residual por Tipo de Proceso Apoyo,Misional,Estrategico/Area 
    ''' </summary>
    ''' <param name="datosConsulta">DataSet tipado con los elementos necesario para la consulta</param>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRAreaPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IConsolidadoRiesgoResidual.ConsultarAmenazasRangosDePerdidaPorNivelRRAreaPorTipoProceso
        Dim gestor As GestorConsolidadoRRArea = GestorConsolidadoRRArea.getInstance()
        ' The public name puts "Area" before "PorTipoProceso", while the manager method ends
        ' in "PorTipoProcesoArea". The two names must be paired by hand.
        Return gestor.ConsultarAmenazasRangosDePerdidaPorNivelRRPorTipoProcesoArea(datosConsulta)
    End Function

#End Region
End Class
