' Declares the data-access contract between a study's scenario-objective records and its threats,
' keyed by idEscenarioObjetivoEstudio. The insert and the delete both take a whole
' TblEstudioAmenazaObjetivoRow plus the caller's IDataBase, so a delete is identified from a row
' rather than a single id. The PE and RR query returns DsEstudioAmenaza.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioAmenazaObjetivo

        Function ContarEscenariosObjetivosEstudiosEnEstudioAmenazaObjetivo(ByVal idEscenarioObjetivoEstudio As Integer) As Integer

        Function ConsultarAmenazasPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaObjetivo

        Sub InsertarRelacionObjetivoAmenazaEnEstudio(ByVal fila As DsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivoRow, ByVal db As IDataBase)

        Sub EliminarRelacionObjetivoAmenazaEstudio(ByVal fila As DsEstudioAmenazaObjetivo.TblEstudioAmenazaObjetivoRow, ByVal db As IDataBase)

        Function ConsultarPEAndRRDeAmenazasPorEscenarioYObjetivo(ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenaza

    End Interface

End Namespace
