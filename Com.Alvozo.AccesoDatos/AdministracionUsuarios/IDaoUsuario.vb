' Contract for reading a company's users as a DsUsuario dataset.
Imports Com.Alvozo.LogicaNegocio

Namespace AdministracionUsuarios
Public Interface IDaoUsuario
    Function ConsultarUsuariosPorEmpresa(ByVal idEmpresa As Int32) As DsUsuario
End Interface
End Namespace
