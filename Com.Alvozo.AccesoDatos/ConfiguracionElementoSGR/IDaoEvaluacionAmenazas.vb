' Defines reads and updates of existing-protection and residual-risk parameters per company. Both
' kinds are held in DsProteccionRiesgo and share one row type.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoEvaluacionAmenazas

        Function ConsultarParametrosPeyRr(ByVal idEmpresa As Integer) As DsProteccionRiesgo

        ''' <summary>
        ''' The protection and residual-risk lookups have the same shape and differ only by member
        ''' name.
        ''' </summary>
        Function ConsultarProteccionExistentePordescripcionProteccionAndidEmpresa(ByVal idEmpresa As Integer _
                                                                                  , ByVal descripcion As String) As DsProteccionRiesgo

        Function ConsultarRiesgoResidualPordescripcionRiesgoAndidEmpresa(ByVal idEmpresa As Integer _
                                                                         , ByVal descripcion As String) As DsProteccionRiesgo

        ''' <summary>
        ''' The two updates take the same row type and each returns Object, having no As clause.
        ''' </summary>
        Function ActualizarProteccionExistente(ByVal fila As DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow, ByVal db As IDataBase)

        Function ActualizarRiesgoResidual(ByVal fila As DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow, ByVal db As IDataBase)

        ''' <summary>
        ''' Returns a protection id as an Integer for a given protection value within a company.
        ''' </summary>
        Function ObtenerIdProteccionPorValorProteccion(ByVal valorProteccion As Integer, ByVal idEmpresa As Integer) As Integer

    End Interface

End Namespace
