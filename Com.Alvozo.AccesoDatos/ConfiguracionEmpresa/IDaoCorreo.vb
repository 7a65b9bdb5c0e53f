' Declares data access for correo records: the three lookups return DsCorreo, while GuardarCorreo
' and EliminarCorreo take the caller's IDataBase so both can share one database object.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoCorreo

    Function GuardarCorreo(ByVal correo As DsCorreo, ByVal db As IDataBase) As Integer

    Function ConsultarCorreoPoridCorreo(ByVal idCorreo As Integer) As DsCorreo

    Function ConsultarCorreoPoridFuncionario(ByVal idFuncionario As Integer) As DsCorreo

    Function ConsultarCorreoPordireccionCorreoAndidFuncionario(ByVal direccionCorreo As String, ByVal idFuncionario As Integer) As DsCorreo

    Sub EliminarCorreo(ByVal id As Integer, ByVal db As IDataBase)

End Interface
End Namespace
