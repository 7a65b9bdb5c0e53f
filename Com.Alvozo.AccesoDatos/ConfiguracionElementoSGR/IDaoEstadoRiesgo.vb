' Defines listing, description lookup and row update for a company's risk states.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoEstadoRiesgo
        Function ConsultarEstadoRiesgoPorIdEmpresa(ByVal idEmpresa As Integer) As DsEstadoRiesgo

        Function ConsultarEstadoRiesgoPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsEstadoRiesgo

        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarEstadoRiesgo(ByVal fila As DsEstadoRiesgo.TblEstadoRiesgoRow, ByVal db As IDataBase)

    End Interface

End Namespace
