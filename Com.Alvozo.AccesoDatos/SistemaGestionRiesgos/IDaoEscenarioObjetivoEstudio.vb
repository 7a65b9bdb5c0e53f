' Declares data access linking scenario control objectives to a study. It covers lookup, insert
' and delete of the link rows, usage counts, existing-protection and residual-risk figures per
' scenario, controls per link, and several reports. Inserts and deletes take a
' TblEscenarioObjetivoEstudioRow with the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoEscenarioObjetivoEstudio
        ''' <summary>
        ''' Returns DsEscenarioObjetivo, not the study-level DsEscenarioObjetivoEstudio used by the
        ''' other members.
        ''' </summary>
        Function ConsultarRelacionEscenarioObjetivoYNoEstudio(ByVal idEscenario As Integer, ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivo
        Function ConsultarObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio
        Function InsertarRelacionEscenarioObjetivoEstudio(ByVal fila As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow, ByVal db As IDataBase) As Integer
        Sub EliminarRelacionEscenarioObjetivoEstudio(ByVal fila As DsEscenarioObjetivoEstudio.TblEscenarioObjetivoEstudioRow, ByVal db As IDataBase)
        ''' <summary>
        ''' Counts return an Integer; a caller can check for zero before deleting the counted
        ''' record.
        ''' </summary>
        Function ContarEstudioEscenarioEnEscenarioObjetivoEstudio(ByVal id As Integer) As Integer
        Function ContarEscenarioObjetivoEnEscenarioObjetivoEstudio(ByVal idEscenarioObjetivo As Integer) As Integer
        Function ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEscenarioObjetivoEstudio
        Function ConsultarPEyRRDeObjetivosAsociadosAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio
        Sub AsignarPEAndRRToObjetivoControl(ByVal idEscenarioObjetivoEstudio As Integer, ByVal idProteccionEmpresa As Integer)
        Function ConsultarControlesRelacionadosConObjetivos(ByVal idEscenarioObjetivoEstudio As Integer) As DsControl
        Function ReporteEscenariosObjetivosControl(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As DataSet
        Function ReporteEstadisticaObjetivosControlEscenario(ByVal IdEstudio As Integer) As DataSet
    Function ReporteEscenarioObjetivo(ByVal idEstudio As Integer) As DataSet

    ''' <summary>
    ''' The scenario id is typed as String here, unlike the Integer ids elsewhere.
    ''' </summary>
    Function AmenazaSinControlObjetivo(ByVal idEstudio As Integer, ByVal idEstudioEscenario As String) As System.Data.DataSet

    Function ControlSinAmenazaObjetivo(ByVal idEstudio As Integer) As System.Data.DataSet

    Function ControlConAmenazaObjetivo(ByVal idEstudio As Integer) As System.Data.DataSet

    End Interface
End Namespace
