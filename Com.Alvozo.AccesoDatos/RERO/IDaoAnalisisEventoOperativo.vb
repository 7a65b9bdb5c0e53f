Imports Com.Alvozo.LogicaNegocio

Namespace RERO
''' <summary>
''' Contract for the process and threat analysis of operational risk events.
''' </summary>
Public Interface IDaoAnalisisEventoOperativo

    'Consultar el proceso asociado a un evento
    Function ConsultarDatosDeProcesoRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo

    'Consultar la amenaza asociada a un evento
    Function ConsultarDatosDeAmenazaRelacionadaConEvento(ByVal idEventoOperativo As Integer) As DsAnalisisEventoOperativo

    'Relacionar un proceso con un evento
    Sub GuardarRelacionProcesoEvento( _
                    ByVal proceso As DsAnalisisEventoOperativo, ByVal db As IDataBase)


    ''' <summary>
    ''' Category, event, company. All three are Integer, so a swap compiles.
    ''' </summary>
    Function ConsultarAmenazasPorRelacionConCategoriaRiesgoAndEvento(ByVal idCategoriaRiesgo As Integer, _
                                                     ByVal idEventoOperativo As Integer, _
                                                     ByVal idEmpresa As Integer) As DsAnalisisEventoOperativo

    'RelacionAmenazaEventoOperativo
    Function ConsultarAmenazaEnEventoOperativo(ByVal idAmenaza As Integer, _
                                               ByVal db As IDataBase) As DsAnalisisEventoOperativo


#Region "CU015 - Consultar el reproceso y el riesgo operativo"

    ''' <summary>
    ''' Obtener los eventos de ro de una empresa que se encuentren clasificados bajo una amenaza en específico
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la categoría de riesgo </param>
    ''' <param name="idAmenaza">Identificador de la amenaza</param>
    ''' <returns> DataSet con la información solicitada</returns>
    Function ConsultarEventosOperativosPorAmenaza(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer) As DsAnalisisEventoOperativo

#End Region

#Region "CU008 - Cuantificar eventos de riesgo para impedir su materialización"

#Region "CU008-AC005 - Reportes"

#Region "Reporte de analisis de riesgo operativo por área"

    ''' <summary>
    ''' Consulta información para el reporte detallado de REROs por área.
    ''' </summary>
    Function ConsultaReporteAnalisisDeReroPorArea(ByVal idArea As Integer) As DataSet

    ''' <summary>
    ''' Returns an untyped DataSet, like the area report.
    ''' </summary>
    Function ConsultaReporteAnalisisDeReroPorProceso(ByVal idProcesoEmpresa As Integer) As DataSet

#End Region

#End Region

#End Region

    ''' <summary>
    ''' Returns DsEventoOperativo, not the analysis dataset type used elsewhere in this interface.
    ''' </summary>
    Function ConsultarProcesosRelacionadaConEventoPorEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo

End Interface
End Namespace
