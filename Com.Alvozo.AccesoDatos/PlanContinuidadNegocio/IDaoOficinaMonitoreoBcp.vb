' Declares data access for offices in a monitoring round. It links offices to rounds, activities
' and categories, stores their existing protection, and drills from an area to its offices and
' from an office to its activities, categories and requirements. Reads that take the caller's
' IDataBase check for an existing relation before the matching save on the same object.
#Region "Importa"

Imports Com.Alvozo.LogicaNegocio

#End Region

Imports Com.Alvozo.Comunes

Namespace PlanContinuidadNegocio

#Region "Interfaz daoIOficinaMonitoreo"

    Public Interface IDaoOficinaMonitoreoBcp

#Region "Metodos Interfaz"

        ''' <summary>
        ''' An existence check for an office in the current round, done on the same database object
        ''' that the save below uses.
        ''' </summary>
        Function ConsultarRelacionOficinaMonitoreoActual(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer, _
                                                         ByVal db As IDataBase) As DsOficinaMonitoreoBcp

        ''' <summary>
        ''' Takes both the office and its area, so the link records the area as well.
        ''' </summary>
        Sub GuardarRelacionOficinaMonitoreoActual(ByVal idOficina As Integer, ByVal idArea As Integer, _
                                                 ByVal idMonitoreoBcp As Integer, ByVal db As IDataBase)

        Function ConsultarAreasOficinasSeleccionadasParaMonitoreo(ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp

        ''' <summary>
        ''' Stores a Boolean print flag keyed by office alone, with no round id.
        ''' </summary>
        Sub ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(ByVal idOficina As Integer, ByVal seleccionImprimir As Boolean)

        ''' <summary>
        ''' Checks for an activity-office relation before the save below.
        ''' </summary>
        Function ConsultarExistenciaRelacionOficinaActividad(ByVal idActividadCritica As Integer, ByVal idOficina As Integer, _
                                                                     ByVal db As IDataBase) As DsActividadOficina

        ''' <summary>
        ''' Builds the activity-office relation from a guide row, not from separate ids.
        ''' </summary>
        Sub GuardarRelacioActividadOficina(ByVal filaGuia As DsGuiaCumplimientoRequerimiento.TblGuiaCumplimientoRequerimientoRow, _
                                                        ByVal db As IDataBase)

        ''' <summary>
        ''' Loads the protection row by office id alone. The update below takes a row of the same
        ''' table, so a caller can load, change and then store it.
        ''' </summary>
        Function ObtenerPEdeOficinaMonitoreoBcp(ByVal idOficina As Integer) As DsOficinaMonitoreoBcp

        Sub ActualizarProteccionExistentePorOficina(ByVal peOficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow, ByVal db As IDataBase)

        Function ConsultarOficinasSeleccionadasParaMonitoreoPorArea(ByVal idArea As Integer) As DsOficinaMonitoreoBcp

        ''' <summary>
        ''' Protection of every office in one area and round.
        ''' </summary>
        Function ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp

        ''' <summary>
        ''' Returns a plain Integer count, unlike the category query below, which returns a dataset.
        ''' </summary>
        Function ContarNumeroDeActividadesAsociadasPorOficina(ByVal idOficina As Integer, _
                                                              ByVal idMonitoreoBcp As Integer) As Integer

        Function ConsultarNumeroDeCategoriasAsociadasPorOficina(ByVal idOficina As Integer, _
                                                                  ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp

        ''' <summary>
        ''' Its rows supply activity ids for the requirements query below.
        ''' </summary>
        Function ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(ByVal idOficina As Integer, _
                                                         ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp

        ''' <summary>
        ''' Requirements for one activity, office and round.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosActividadPorOficina(ByVal idActividadCritica As Integer, ByVal idOficina As Integer, _
                                           ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' Its rows supply category ids for the requirements query below.
        ''' </summary>
        Function ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(ByVal idOficina As Integer, _
                                                         ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp

        ''' <summary>
        ''' Requirements for one category, office and round.
        ''' </summary>
        Function ConsultarRequerimientosAsociadosCategoriaPorOficina(ByVal idCategoriaBcp As Integer, _
                                                             ByVal idOficina As Integer, _
                                                               ByVal idMonitoreoBcp As Integer) As DsRequerimientoBcp

        ''' <summary>
        ''' Keyed by the office-monitoring id, not the plain office id, so a caller has to pass the
        ''' relation id. The count lets a caller choose between the save and the update below.
        ''' </summary>
        Function ContarCategoriaAndOficinaEnOficinaCategoriaBcp(ByVal idCategoriaBcp As Integer, ByVal idOficinaMonitoreoBcp As Integer) As Integer

        ''' <summary>
        ''' Insert branch for the office-category link.
        ''' </summary>
        Sub GuardarRelacionOficinaCategoria(ByVal categoriaOficina As DsOficinaCategoriaBcp.TblOficinaCategoriaBcpRow, _
                                                        ByVal db As IDataBase)

        ''' <summary>
        ''' Update branch for the office-category link, with the same row type as the insert.
        ''' </summary>
        Sub ActualizarRelacionOficinaCategoria(ByVal categoriaOficina As DsOficinaCategoriaBcp.TblOficinaCategoriaBcpRow, _
                                                        ByVal db As IDataBase)

        ''' <summary>
        ''' Sums office compliance for one category and round into a Decimal.
        ''' </summary>
        Function ObtenerTotalCumplimientoDeOficinasPorCategoria(ByVal idCategoriaBcp As Integer, _
                                                       ByVal idMonitoreoBcp As Integer) As Decimal
#End Region

    End Interface

#End Region

End Namespace
