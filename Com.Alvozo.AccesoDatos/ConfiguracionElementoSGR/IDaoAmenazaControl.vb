' Defines the data-access operations for links between a threat and a control: saving, lookup by
' link id, company, threat or threat-plus-control pair, counting use in studies, and deleting.
Imports Com.Alvozo.LogicaNegocio


Namespace ConfiguracionElementoSGR

    Public Interface IDaoAmenazaControl
        Function GuardarAmenazaControl(ByVal amenazaControl As DsAmenazaControl, ByVal db As IDataBase) As Integer
        Function ConsultarAmenazaControlPoridAmenazaControl(ByVal idAmenazaControl As Integer) As DsAmenazaControl
        Function ConsultarAmenazaControlPoridEmpresa(ByVal idEmpresa As Integer) As DsAmenazaControl
        Function ConsultarAmenazaControlPoridAmenaza(ByVal idAmenaza As Integer) As DsAmenazaControl
        Function ConsultarAmenazaControlPoridAmenazaAndidControl(ByVal idAmenaza As Integer, ByVal idControl As Integer) As DsAmenazaControl
        Sub EliminarAmenazaControl(ByVal id As Integer, ByVal db As IDataBase)
        ''' <summary>
        ''' Returns an Integer count for the link id, usable as a check before
        ''' EliminarAmenazaControl.
        ''' </summary>
        Function ContarAmenazaControlEnAmenazaControlEstudio(ByVal id As Integer) As Integer
        ''' <summary>
        ''' This and the next member are the by-threat and by-pair lookups again, but they read
        ''' through the IDataBase the caller passes.
        ''' </summary>
        Function ConsultarAmenazaControlPoridAmenazaConDb(ByVal idAmenaza As Integer, ByVal db As IDataBase) As DsAmenazaControl
        Function ConsultarAmenazaControlPoridAmenazaAndidControlConDb(ByVal idAmenaza As Integer, ByVal idControl As Integer, ByVal db As IDataBase) As DsAmenazaControl
    End Interface

End Namespace
