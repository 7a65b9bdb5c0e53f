' Mirrors IDaoRastrosCambios for EGR, with the same DsConsultaCambios input and an untyped DataSet
' output.
Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoRastrosCambiosEGR
    Function ConsultarCambiosEnTablaEnEGR(ByVal parametrosConsultaCambios As DsConsultaCambios) As DataSet
End Interface
End Namespace
