' Declares data access for links between operational risk events and positions (cargos). It
' provides an Integer existence check, insert and delete per event-position pair, each on a
' caller's IDataBase handle. It also offers a company-wide listing and removal by event alone.
Imports Com.Alvozo.LogicaNegocio


Namespace RERO
Public Interface IDaoEventoCargo


#Region "RERO"

    Function ConsultarExistenciaRelacionEventoCargo(ByVal idEventoOperativo As Integer, _
                                                        ByVal idCargo As Integer, _
                                                        ByVal db As IDataBase) As Integer

    ''' <summary>
    ''' No As clause, so it returns Object, unlike the Integer existence check.
    ''' </summary>
    Function InsertarRelacionEventoCargo(ByVal idEventoOperativo As Integer, _
                                           ByVal idCargo As Integer, _
                                           ByVal db As IDataBase)

    Sub EliminarRelacionEventoCargo(ByVal idEventoOperativo As Integer, _
                                    ByVal idCargo As Integer, _
                                    ByVal db As IDataBase)

    Function ConsultarCargosEmpresaAndRelacionConEvento(ByVal idEmpresa As Integer, _
                                               ByVal idEventoOperativo As Integer) As DsEventoCargo

    Sub EliminarCargosAsociadosAEvento(ByVal idEventoOperativo As Integer, _
                                            ByVal db As IDataBase)

#End Region

End Interface
End Namespace
