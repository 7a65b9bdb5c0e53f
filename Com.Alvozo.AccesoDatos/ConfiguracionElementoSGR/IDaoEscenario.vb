' Defines the data-access operations for scenarios: saving, lookups by id, company, code, scenario
' type, description or process, counting links to studies and objectives, and deleting. Save and
' delete take the caller's IDataBase. Lookups and counts take none.
Imports Com.Alvozo.LogicaNegocio


Namespace ConfiguracionElementoSGR
    Public Interface IDaoEscenario
        Function GuardarEscenario(ByVal escenario As DsEscenario, ByVal db As IDataBase) As Integer
        Function ConsultarEscenarioPoridEscenario(ByVal idEscenario As Integer) As DsEscenario
        Function ConsultarEscenarioPoridEmpresa(ByVal idEmpresa As Integer) As DsEscenario
        ''' <summary>
        ''' Description lookups here also take the scenario type, so one description can be looked
        ''' up separately under different types.
        ''' </summary>
        Function ConsultarEscenarioPoridEmpresaAnddescripcionEscenarioAndidTipoEscenario(ByVal idEmpresa As Integer, ByVal descripcionEscenario As String, ByVal idTipoEscenario As Integer) As DsEscenario
        Function ConsultarEscenarioPoridEmpresaAndcodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsEscenario
        Function ConsultarEscenarioPoridTipoEscenarioAndidEmpresa(ByVal idTipoEscenario As Integer, ByVal idEmpresa As Integer) As DsEscenario
        Sub EliminarEscenario(ByVal id As Integer, ByVal db As IDataBase)
        ''' <summary>
        ''' This count and ContarEscenarioEnEscenarioObjetivo give Integer counts for a scenario id,
        ''' which a caller can check before EliminarEscenario.
        ''' </summary>
        Function ContarEscenarioEnEstudioEscenario(ByVal id As Integer) As Integer

        Function ContarEscenarioEnEscenarioObjetivo(ByVal id As Integer) As Integer

        Function BuscarEscenarioPorDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String, ByVal idTipoEscenario As Integer) As DsEscenario

        ''' <summary>
        ''' Searches by scenario id, but also scoped by company and scenario type.
        ''' </summary>
        Function BuscarEscenarioPorIdentificador(ByVal idEscenario As Integer, ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer) As DsEscenario

        ''' <summary>
        ''' The parameters have no As clause, so they are typed Object, and so is the return despite
        ''' the As clause. The compiler does not check what a caller passes.
        ''' </summary>
        Function ConsultarEscenariosPorProceso(ByVal IdTipoEscenario, ByVal IdEmpresa, ByVal idEstudio) As DsEscenario


    End Interface
End Namespace
