' Declares a single operation keyed only by an idFuncionario.
Namespace ConfiguracionEmpresa
Public Interface IDaoDescripcion
    ''' <summary>
    ''' Declares no return type, so the result is typed Object.
    ''' </summary>
    Function ActualizarDescripcion(ByVal idFuncionario As Integer)
End Interface
End Namespace
