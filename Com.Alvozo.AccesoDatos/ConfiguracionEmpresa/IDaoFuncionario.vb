' Declares data access for funcionario records and their alertas. Lookups by id, cargo, empresa,
' area, name, codigo or correo return DsFuncionario, the alert query returns DsAlerta, and the
' three Contar methods return Integer. GuardarFuncionario and both deletes take an IDataBase, as
' does ConsultarAlertasPorIdFuncionario, so an alert read can run on the same database object as
' EliminarAlerta.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoFuncionario

    Function GuardarFuncionario(ByVal funcionario As DsFuncionario, ByVal db As IDataBase) As Integer

    Function ConsultarFuncionarioPoridFuncionario(ByVal idFuncionario As Integer) As DsFuncionario

    ''' <summary>
    ''' ConsultarFuncionarioPoridCargo and ConsultarFuncionariosPorIdCargo take the same idCargo and
    ''' return the same type, but they are separate members.
    ''' </summary>
    Function ConsultarFuncionarioPoridCargo(ByVal idCargo As Integer) As DsFuncionario

    Function ConsultarFuncionarioPoridEmpresa(ByVal idEmpresa As Integer) As DsFuncionario

    Function ConsultarFuncionarioPoridEmpresaConCorreos(ByVal idEmpresa As Integer) As DsFuncionario

    Function ConsultarFuncionarioPornombreFuncionarioAndidEmpresa(ByVal nombreFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario

    ''' <summary>
    ''' Shares its parameters with the lookup above, so a change to one of them does not carry over
    ''' to the other.
    ''' </summary>
    Function ConsultarFuncionarioPornombreFuncionarioAndidEmpresaParaGuardar(ByVal nombreFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario

    Function ContarFuncionarioEnCorreo(ByVal id As Integer) As Integer

    Function ContarFuncionarioSupervisorEnAccionTratamiento(ByVal idFuncionario As Integer) As Integer

    Function ContarFuncionarioEjecutorEnAccionTratamiento(ByVal idFuncionario As Integer) As Integer

    Sub EliminarFuncionario(ByVal id As Integer, ByVal db As IDataBase)

    Function ObtenerNombreFuncionarioPoridCorreo(ByVal idCorreo As Integer) As DsFuncionario

    Function ConsultarFuncionariosPorIdCargo(ByVal idCargo As Integer) As DsFuncionario

    Function ConsultarFuncionarioPorCodigoFuncionarioAndidEmpresa(ByVal codigoFuncionario As String, ByVal idEmpresa As Integer) As DsFuncionario

    ''' <summary>
    ''' The only read in this interface that takes an IDataBase, which lets it run on the caller's
    ''' database object like the writes do.
    ''' </summary>
    Function ConsultarAlertasPorIdFuncionario(ByVal id As Integer, ByVal db As IDataBase) As DsAlerta

    Sub EliminarAlerta(ByVal idAlertaFuncionario As Integer, ByVal db As IDataBase)

    Function ConsultarFuncionariosPorArea(ByVal idArea As Integer) As DsFuncionario

End Interface
End Namespace
