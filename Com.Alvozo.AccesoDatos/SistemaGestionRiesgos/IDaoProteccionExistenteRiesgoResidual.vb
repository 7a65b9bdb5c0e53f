' Declares lookups for existing protection (PE) and residual risk (RR) settings per company. A PE
' percentage or protection value is mapped to its level, identifier and meaning. Study-level
' reports group existing protection by category, organizational area or scenario, and list threats
' with weak or missing controls. Two lookups accept an IDataBase, so they can run on an object the
' caller already holds.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Interface que contiene definiciones de métodos para la clase DaoProteccionExistenteRiesgoResidual
    ''' </summary>
    ''' <remarks></remarks>
    Public Interface IDaoProteccionExistenteRiesgoResidual
        Function ConsultarDatosPorPorcentajePE(ByVal porcentajePE As Double, ByVal db As IDataBase) As DsProteccionRiesgo
        Function ConsultarDatosDeProteccionExistenteAndRiesgoResidual(ByVal idEmpresa As Integer) As DsProteccionRiesgo
        Function ConsultarSignificadoPEAndRR(ByVal idNivel As Integer, ByVal idProteccion As Integer, ByVal idEmpresa As Integer, ByVal db As IDataBase) As DsProteccionRiesgo
        ''' <summary>
        ''' The PE percentage is a Decimal here, while ConsultarDatosPorPorcentajePE declares a
        ''' Double, so callers pass the type each member declares.
        ''' </summary>
        Function ConsultarIdProteccionEmpresaPorPorcentajePE(ByVal proteccionExistente As Decimal, ByVal idEmpresa As Integer) As DsProteccionRiesgo
        ''' <summary>
        ''' Returns only the protection identifier as an Integer for a company and protection value;
        ''' ConsultarDatosDeProteccion returns the full rows for the same pair.
        ''' </summary>
        Function ConsultarIdentificadorDeProteccion(ByVal idEmpresa As Integer, ByVal valorProteccion As Integer) As Integer
        Function ConsultarDatosDeProteccion(ByVal idEmpresa As Integer, ByVal valorProteccion As Integer) As DsProteccionRiesgo
        Function ReporteProteccionExistenteCatetoriaRiesgoAmenaza(ByVal IdEstudio As Integer) As DataSet
        Function ReporteProteccionExistentePorAreaOrganizacionalYAmenaza(ByVal IdEstudio As Integer) As DataSet
        Function ReporteProteccionExistentePorEscenarioAmenaza(ByVal IdEstudio As Integer) As DataSet
        Function ConsultarValorAndSignificadoPEPorPorcentaje(ByVal proteccionExistente As Decimal, ByVal idEmpresa As Integer) As DsProteccionRiesgo
    Function AmenazaConDebilidadControl(ByVal IdEstudio As Integer) As System.Data.DataSet

    Function EvaluacionAmenazasSinControles(ByVal idEstudio As Integer) As System.Data.DataSet

    End Interface

End Namespace
