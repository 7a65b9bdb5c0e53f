' Declares the data-access contract for the controls attached to one threat in one scenario, with
' links keyed mostly by idEstudioAmenazaEscenario. Saving, updating, the existence check, the
' db-based listings and both deletes take the caller's IDataBase. Two listing queries take no db
' and return DsControl or the link dataset.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioEscenarioAmenazaControl

        Function GuardarRelacionEscenarioAmenazaControl(ByVal filaEscenarioAmenazaControl As DsEstudioEscenarioAmenazaControl.TblEstudioEscenarioAmenazaControlRow, _
                                                        ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Besides the link id, the only value it accepts is idFrecuenciaAplicacion. Any other
        ''' column can only be set when the link is first saved.
        ''' </summary>
        Function ActualizarRelacionEscenarioAmenazaControl(ByVal idEstudioEscenarioAmenazaControl As Integer, _
                                                           ByVal idFrecuenciaAplicacion As Integer, _
                                                           ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Same parameter list as ConsultarControlesPorIdEstudioAmenazaEscenarioConDb further down.
        ''' </summary>
        Function ConsultarEstudioEscenarioAmenazaControlPoridEstudioAmenazaEscenario(ByVal idEstudioAmenazaEscenario As Integer, _
                                                                                     ByVal db As IDataBase) As DsEstudioEscenarioAmenazaControl

        Function ConsultarExisteRelacionEnEstudioEscenarioAmenazaControl(ByVal idEstudioAmenazaEscenario As Integer, _
                                                                         ByVal idControl As Integer, _
                                                                         ByVal db As IDataBase) As DsEstudioEscenarioAmenazaControl

        ''' <summary>
        ''' Removes one link by its own id. EliminarRelacionAmenazaControlEnEscenario below is keyed
        ''' by idEstudioAmenazaEscenario instead.
        ''' </summary>
        Sub EliminarRelacionEscenarioAmenazaControl(ByVal idEstudioEscenarioAmenazaControl As Integer, ByVal db As IDataBase)

        Function ConsultarControlesRelacionadosConUnaAmenazaYEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsControl

        ''' <summary>
        ''' Keyed by idEstudioAmenaza and idEscenario, not by the combined idEstudioAmenazaEscenario
        ''' used by the other members.
        ''' </summary>
        Function ConsultarControlesEscenarioPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer, _
                                                                ByVal idEscenario As Integer) As DsEstudioEscenarioAmenazaControl

        Function ConsultarControlesPorIdEstudioAmenazaEscenarioConDb(ByVal idEstudioAmenazaEscenario As Integer, _
                                                                     ByVal db As IDataBase) As DsEstudioEscenarioAmenazaControl

        Sub EliminarRelacionAmenazaControlEnEscenario(ByVal idEstudioAmenazaEscenario As Integer, _
                                                      ByVal db As IDataBase)

    End Interface

End Namespace
