' Declares two reads of DsMetodoEvaluacion, one with no parameters and one keyed by IdMetodo.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoMetodoEvaluacion

    Function ObtenerMetodo() As DsMetodoEvaluacion

    Function ConsultarMetodoEvaluacionPoridMetodo(ByVal IdMetodo As Integer) As DsMetodoEvaluacion

End Interface
End Namespace
