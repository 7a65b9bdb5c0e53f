Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Declares risk-type storage per company. Saving and deleting run on a caller-supplied
    ''' IDataBase. Lookups go by id, by company, or by company plus description. A count of study
    ''' threats using a type can be read by the same id EliminarTipoRiesgo takes.
    ''' </summary>
    Public Interface IDaoTipoRiesgo
        Function GuardarTipoRiesgo(ByVal tipoRiesgo As DsTipoRiesgo, _
                                   ByVal db As IDataBase) As Integer
        Function ConsultarTipoRiesgoPoridTipoRiesgo(ByVal idTipoRiesgo As Integer) As DsTipoRiesgo
        Function ConsultarTipoRiesgoPoridEmpresa(ByVal idEmpresa As Integer) As DsTipoRiesgo
        Function ConsultarTipoRiesgoPoridEmpresaAnddescripcionTipo(ByVal idEmpresa As Integer, ByVal descripcionTipo As String) As DsTipoRiesgo
        Sub EliminarTipoRiesgo(ByVal id As Integer, _
                               ByVal db As IDataBase)
        Function ContarTipoRiesgoEnEstudioAmenaza(ByVal id As Integer) As Integer
    End Interface

End Namespace
