' Declares how control implementation specifications are saved through a caller-supplied
' IDataBase, returning an Integer. They are read back by study control id, either as plain data or
' shaped for a report, always in DsAreaImplantaControl.
Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos
    
    Public Interface IDaoImplantacionControl
        Function GuardarEspecificacionesDeControl(ByVal especificacionesControl As DsAreaImplantaControl, ByVal db As IDataBase) As Integer
        Function ConsultarEspecificacionesDelControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl
        Function ConsultarDatosParaReporteDeEspecificacionesDeControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl
    End Interface

End Namespace
