' Defines listing, description lookup and row update for a company's residual-risk manageability
' levels.
Imports Com.Alvozo.LogicaNegocio


Namespace ConfiguracionElementoSGR

    Public Interface IDaoManejabilidadRiesgoResidual
        Function ConsultarManejabilidadRiesgoPorIdEmpresa(ByVal idEmpresa As Integer) As DsManejabilidadRiesgoResidual

        Function ConsultarManejabilidadRiesgoPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsManejabilidadRiesgoResidual

        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarManejabilidadRiesgo(ByVal fila As DsManejabilidadRiesgoResidual.TblManejabilidadRiesgoResidualRow, ByVal db As IDataBase)
    End Interface

End Namespace
