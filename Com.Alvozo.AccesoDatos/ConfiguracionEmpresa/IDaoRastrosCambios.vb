' Declares one query that takes its parameters in a DsConsultaCambios and returns an untyped
' DataSet.
Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoRastrosCambios

    Function ConsultarCambiosEnTabla(ByVal parametrosConsultaCambios As DsConsultaCambios) As DataSet

End Interface
End Namespace
