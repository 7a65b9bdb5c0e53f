' Declares data access linking study scenarios to study organizational areas. It covers threats
' and protection figures for one scenario-area pair, inserting and updating the link, areas per
' scenario with their figures, controls per link, and two reports. Writes take the whole
' DsEscenarioArea plus the caller's IDataBase and return an Integer.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoEscenarioArea
        Function ConsultarAmenazasEnEscenarioAndDependencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea
        Function ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea
        ''' <summary>
        ''' Insert and update both take the full dataset rather than a single row.
        ''' </summary>
        Function InsertarEscenarioArea(ByVal escenarioArea As DsEscenarioArea, ByVal db As IDataBase) As Integer
        Function ActualizarEscenarioArea(ByVal escenarioArea As DsEscenarioArea, ByVal db As IDataBase) As Integer
        Function ConsultarAreasAsociadasAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioArea
        Function ConsultarControlesRelacionadosConAreas(ByVal idEscenarioArea As Integer) As DsControl
        Function ConsultarPEAndRRDeAmenazasEnEscenarioAndDependencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea
        ''' <summary>
        ''' Assigns a protection record id to the link, without an IDataBase parameter.
        ''' </summary>
        Sub AsignarPEAndRRToAreaOrganizacional(ByVal idEscenarioArea As Integer, ByVal idProteccionEmpresa As Integer)
        Function ConsultarPEyRRDeAreasAsociadasAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioArea
        Function ReporteRelacionEscenariosAreasOrganizacionales(ByVal idEstudio As Integer) As DataSet
        Function ReporteObjetivosControlEscenario(ByVal idEstudio As Integer) As DataSet
    End Interface
End Namespace
