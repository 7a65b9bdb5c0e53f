' Defines listing, description lookup and row update for a company's treatment-action priorities.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoPrioridadAccionTratamiento

        Function ConsultarPrioridadRecomendacionPorIdEmpresa(ByVal idEmpresa As Integer) As DsPrioridadAccionTratamiento

        Function ConsultarPrioridadRecomendacionPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsPrioridadAccionTratamiento

        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarPrioridadRecomendacion(ByVal fila As DsPrioridadAccionTratamiento.TBLPrioridadAccionTratamientoRow, ByVal db As IDataBase)

    End Interface

End Namespace
