' Defines the data-access operations for scenario-objective links: saving, lookup by link id,
' scenario, objective, pair or company and scenario type, counting use in studies, and deleting.
Imports Com.Alvozo.LogicaNegocio


Namespace ConfiguracionElementoSGR
    Public Interface IDaoEscenarioObjetivo
        Function GuardarEscenarioObjetivo(ByVal escenarioObjetivo As DsEscenarioObjetivo, ByVal db As IDataBase) As Integer
        Function ConsultarEscenarioObjetivoPoridEscenarioObjetivo(ByVal idEscenarioObjetivo As Integer) As DsEscenarioObjetivo
        ''' <summary>
        ''' Finds the link for one scenario and objective pair.
        ''' </summary>
        Function ConsultarEscenarioObjetivoPoridEscenarioAndidObjetivo(ByVal idEscenario As Integer, ByVal idObjetivo As Integer) As DsEscenarioObjetivo
        Function ConsultarEscenarioObjetivoPoridEscenario(ByVal idEscenario As Integer) As DsEscenarioObjetivo
        ''' <summary>
        ''' Filters links by company and scenario type rather than by a single scenario.
        ''' </summary>
        Function ConsultarEscenarioObjetivoPoridEmpresaAndidTipoEscenario(ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer) As DsEscenarioObjetivo
        Sub EliminarEscenarioObjetivo(ByVal id As Integer, ByVal db As IDataBase)
        ''' <summary>
        ''' Returns an Integer count of study uses for the link id, usable as a check before
        ''' EliminarEscenarioObjetivo.
        ''' </summary>
        Function ContarEscenarioObjetivoEnEscenarioObjetivoEstudio(ByVal id As Integer) As Integer
        Function ConsultarEscenarioObjetivoPorIdObjetivo(ByVal id As Integer) As DsEscenarioObjetivo
    End Interface
End Namespace
