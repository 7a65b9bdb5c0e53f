' Declares data access linking study scenarios to study risk categories. It covers threats per
' scenario-category pair, lookup, insert and update of the link, categories for a threat in a
' scenario, and reports. Writes take the whole DsEscenarioCategoria and the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoEscenarioCategoria
        Function ConsultarAmenazasEnEscenarioAndCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria
        Function ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria
        ''' <summary>
        ''' Returns an Integer, matching the pattern of the scenario-area inserts and updates.
        ''' </summary>
        Function InsertarEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria, ByVal db As IDataBase) As Integer
        Function ActualizarEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria, ByVal db As IDataBase) As Integer
        Function ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsCategoriaRiesgo
        Function ReporteRelacionEscenariosCategoriasRiesgo(ByVal idEstudio As Integer) As DataSet
        Function ReporteAmenazasEscenarioCategoriaRiesgo(ByVal idEstudio As Integer) As DataSet
    End Interface
End Namespace
