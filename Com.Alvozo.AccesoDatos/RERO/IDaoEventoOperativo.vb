' Declares data access for operational risk events. It covers listing by company, loading and
' saving general data, and third-party involvement. It also handles inactivation and amount
' reports. GuardarInformacionGeneralDeUnEventoOperativo takes an IDataBase and returns an Integer.
' The other two saves take only a dataset and no handle. Each report pairs a listing of areas,
' agents or operating lines with a per-category amount query.
Imports Com.Alvozo.LogicaNegocio
Namespace RERO
Public Interface IDaoEventoOperativo
#Region "CU005 - Registrar los riesgos operativos que se materializaron en la empresa"
#Region "CU005-AC001_Registrar los riesgos operativos ocurridos"
#Region "Consultar eventos de RO"
    Function ConsultarEventosDeRiesgoOperativoPorIdEmpresa(ByVal idEmpresa As Integer) As DsEventoOperativo

#End Region
#Region "Registrar un evento de riesgo operativo"
    Function ConsultarInformacionGeneralDeEventoPorIdEvento( _
                                 ByVal IdEventoOperativo As Integer) _
                                 As DsEventoOperativo

    ''' <summary>
    ''' The only save here that takes an IDataBase, so it is the one that can join a caller's
    ''' handle.
    ''' </summary>
    Function GuardarInformacionGeneralDeUnEventoOperativo(ByVal eventoOperativo As DsEventoOperativo, _
                                                           ByVal db As IDataBase) As Integer

    ''' <summary>
    ''' Takes no IDataBase, so it cannot share the handle used by
    ''' GuardarInformacionGeneralDeUnEventoOperativo.
    ''' </summary>
    Sub GuardarTipoLineaAreaEventoOperativo(ByVal eventoOperativo As DsEventoOperativo)

    Function ConsultarIntervencionDeTercerosEnEvento( _
                     ByVal idEventoOperativo As Integer) _
                     As DsEventoOperativo

    ''' <summary>
    ''' Also has no IDataBase parameter.
    ''' </summary>
    Sub GuardarIntervencionTercerosEnEvento(ByVal terceros As DsEventoOperativo)

#End Region

#Region "Eliminar un evento de riesgo operativo"
    Function ConsultarIdentificadorAndNombreEvento(ByVal idEventoOperativo As Integer) As DsEventoOperativo

    ''' <summary>
    ''' Takes the user id and the name says inactivate rather than delete. It has no IDataBase
    ''' parameter.
    ''' </summary>
    Sub InactivarEventoPorIdEventoOperativo(ByVal idEventoOperativo As Integer, _
                                            ByVal idUsuario As Integer)

#End Region
#End Region
#End Region

#Region "CU008 - Cuantificar eventos de riesgo para impedir su materialización"
#Region "CU008-AC005 - Reportes"
#Region "Reporte"
#Region "Reporte I - Cuantía asociada a los procesos"

    ''' <summary>
    ''' Lists areas for report I; each area id then goes into
    ''' ConsultarValorMonedaLegalEnCategoriaAndArea with a risk category.
    ''' </summary>
    Function ConsultarAreasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional

    Function ConsultarValorMonedaLegalEnCategoriaAndArea(ByVal idArea As Integer, _
                                                         ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo

#End Region
#Region "Reporte II - Cuantía asociada a los agentes generadores de riesgo"

    Function ConsultarAgentesAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsAgenteGenerador

    ''' <summary>
    ''' Paired with ConsultarAgentesAsociadosAEventosDeEmpresa in the same way the area report pairs
    ''' its two queries.
    ''' </summary>
    Function ConsultarValorMonedaLegalEnCategoriaAndAgente(ByVal idAgente As Integer, _
                                                         ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo

#End Region
#Region "Reporte III - Cuantía asociada a las líneas operativas"

    Function ConsultarLineasAsociadosAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa

    ''' <summary>
    ''' Paired with ConsultarLineasAsociadosAEventosDeEmpresa, completing the area, agent and line
    ''' report trio.
    ''' </summary>
    Function ConsultarValorMonedaLegalEnCategoriaAndLinea(ByVal idLineaOperativa As Integer, _
                                                         ByVal idCategoriaRiesgo As Integer) As DsEventoOperativo

#End Region
#End Region
#End Region
#End Region



End Interface
End Namespace
