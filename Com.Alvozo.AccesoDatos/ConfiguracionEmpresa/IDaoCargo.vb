' Declares data access for cargo records: every lookup returns a DsCargo typed dataset,
' ContarCargoEnFuncionario returns a bare Integer, and only the writes GuardarCargo and
' EliminarCargo take an IDataBase, so callers can run them on a database object they already hold.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoCargo

    Function GuardarCargo(ByVal cargo As DsCargo, ByVal db As IDataBase) As Integer

    Function ConsultarCargoPoridCargo(ByVal idCargo As Integer) As DsCargo

    Function ConsultarCargoPoridArea(ByVal idArea As Integer) As DsCargo

    Function ConsultarCargoPoridEmpresaAndidAreaAndnombreCargo(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal nombreCargo As String) As DsCargo

    Function ConsultarCargoPoridEmpresa(ByVal idEmpresa As Integer) As DsCargo

    Sub EliminarCargo(ByVal id As Integer, ByVal db As IDataBase)

    ''' <summary>
    ''' Returns an Integer instead of a DsCargo, so no row data comes back from this call.
    ''' </summary>
    Function ContarCargoEnFuncionario(ByVal id As Integer) As Integer

    Function ConsultarCargoPoridCargoAndidEmpresa(ByVal idcargo As Integer, ByVal idEmpresa As Integer) As DsCargo

    Function ConsultarAreaOrganizacionalPornombreCargoAndPoridEmpresa(ByVal nombre As String, ByVal idEmpresa As Integer) As DsCargo

    Function ConsultarCargoPoridEmpresaAndCodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsCargo

End Interface
End Namespace
