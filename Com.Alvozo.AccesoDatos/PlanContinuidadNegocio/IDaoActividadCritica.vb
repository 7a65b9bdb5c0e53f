' Declares data access for critical activities: company lists and searches, lookups by id and by
' name for saving, the save itself, and many-to-many links from an activity to areas and to
' requirements. Each link kind has a read of linked items, a read of the company's unlinked items,
' a link write, an unlink write and a report. Only the writes take an IDataBase.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanContinuidadNegocio

Public Interface IDaoActividadCritica

    Function ConsultarActividadesCriticasPorEmpresa(ByVal idEmpresa As Integer) As DsActividadCritica
    ''' <summary>
    ''' Takes the activity id before the company id, while the name lookup for saving takes the
    ''' company id first.
    ''' </summary>
    Function ConsultarActividadCriticaPorIdentificadorParaBusqueda(ByVal idActividadCritica As Integer, ByVal idEmpresa As Integer) As DsActividadCritica
    Function ConsultarActividadCriticaPorDescripcionParaBusqueda(ByVal descripcionActividad As String, ByVal idEmpresa As Integer) As DsActividadCritica
    Function ConsultarActividadCriticaPorId(ByVal idActividadCritica As Integer) As DsActividadCritica
    Function ConsultarActividadPorNombreAndIdEmpresaParaGuardarActividad(ByVal idEmpresa As Integer, ByVal descripcionActividad As String) As DsActividadCritica
    Function GuardarActividad(ByVal actividad As DsActividadCritica, ByVal db As IDataBase) As Integer
    Function ConsultarAreasAsociadasAActividadClave(ByVal idActividadCritica As Integer) As DsActividadArea
    Function ConsultarAreasDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As DsAreaOrganizacional
    ''' <summary>
    ''' Takes the area id before the activity id; both are Integer, so swapping them still compiles.
    ''' </summary>
    Sub EstablecerRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer, ByVal db As IDataBase)
    Sub EliminarRelacionActividadClaveArea(ByVal idArea As Integer, ByVal idActividadCritica As Integer, ByVal db As IDataBase)
    Function ReporteRelacionesActividadesAreas(ByVal IdEmpresa As Integer) As DsActividadArea

    Function ConsultarRequerimientosAsociadosAActividadClave(ByVal idActividadCritica As Integer) As DsRequerimientoBcp
    Sub EliminarRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer, ByVal db As IDataBase)
    Function ConsultarRequerimientosDeEmpresaSinAsociarAActividadClave(ByVal idEmpresa As Integer, ByVal idActividadCritica As Integer) As DsRequerimientoBcp
    Sub EstablecerRelacionActividadClaveRequerimiento(ByVal idRequerimientoBcp As Integer, ByVal idActividadCritica As Integer, ByVal db As IDataBase)
    Function ReporteRelacionesActividadesRequerimientos(ByVal IdEmpresa As Integer) As DsActividadRequerimiento


    ''' <summary>
    ''' Reads an activity by an improvement-plan id rather than by its own id.
    ''' </summary>
    Function ConsultarDatosActividadPorIdPlanMejoramientoBcp(ByVal idPlanMejoramientoBcp As Integer) As DsActividadCritica
End Interface

End Namespace
