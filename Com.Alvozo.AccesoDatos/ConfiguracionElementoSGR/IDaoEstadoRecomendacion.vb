' Defines lookups and updates for a company's recommendation states.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoEstadoRecomendacion

        Function ConsultarEstadoRecomendacionPorIdEmpresa(ByVal idEmpresa As Integer) As DsEstadoRecomendacion

        ''' <summary>
        ''' Finds a state by its description within a company.
        ''' </summary>
        Function ConsultarEstadoRecomendacionPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsEstadoRecomendacion

        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarEstadoRecomendacion(ByVal fila As DsEstadoRecomendacion.TblEstadoRecomendacionRow, ByVal db As IDataBase)

        ''' <summary>
        ''' Looked up by an action-state id rather than by company.
        ''' </summary>
        Function ConsultarEstadoRecomedacionPorIdEstadoAccion(ByVal idEstadoAccion As Integer) As DsEstadoRecomendacion

        ''' <summary>
        ''' Looks up by an Integer recommendation value within a company and returns a dataset, not
        ''' a bare id.
        ''' </summary>
        Function ConsultarIdentificadorEstadoRecomendacionPorIdEmpresaAndValorRecomendacion(ByVal idEmpresa As Integer _
                                                                                            , ByVal valorRecomendacion As Integer) As DsEstadoRecomendacion

    End Interface

End Namespace
