' Declares data access for empresa processes: lookups return DsProcesoEmpresa, the two Contar
' methods return Integer, and EliminarProceso and GuardarProceso take an IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoProcesoEmpresa

    Function ConsultarProcesosPorIdEmpresa(ByVal idEmpresa As Integer) As DsProcesoEmpresa

    Function ContarProcesoEnEstudio(ByVal idProcesoEmpresa As Integer) As Integer

    Function ContarProcesoEnEventoOperativo(ByVal idProcesoEmpresa As Integer) As Integer

    Sub EliminarProceso(ByVal idProcesoEmpresa As Integer, ByVal db As IDataBase)

    Function ConsultarProcesoPorIdProcesoEmpresa(ByVal idProcesoEmpresa As Integer) As DsProcesoEmpresa

    Function ConsultarProcesoPorDescripcionAndIdEmpresa(ByVal descripcionProceso As String, ByVal idEmpresa As Integer) As DsProcesoEmpresa

    ''' <summary>
    ''' Declares no return type, so implementers return Object.
    ''' </summary>
    Function GuardarProceso(ByVal proceso As DsProcesoEmpresa, ByVal db As IDataBase)

    Function ConsultarProcesoPorIdProcesoEmpresaParaBusqueda(ByVal idProcesoEmpresa As Integer, ByVal idEmpresa As Integer) As DsProcesoEmpresa

    ''' <summary>
    ''' Takes the same two values as ConsultarProcesoPorDescripcionAndIdEmpresa but in the opposite
    ''' order, with idEmpresa first, so positional calls must match each member.
    ''' </summary>
    Function ConsultarProcesoPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcionProceso As String) As DsProcesoEmpresa

End Interface
End Namespace
