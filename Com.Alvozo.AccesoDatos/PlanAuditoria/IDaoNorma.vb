' Declares data access for norms: lookups by company and an opcion code that return DsNorma sets,
' and a save that takes a caller-supplied IDataBase and returns an Integer.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanAuditoria

Public Interface IDaoNorma
    Function ConsultarNormasPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsNorma
    Function ConsultarNormaPorIdentificadorAndTipoAuditoriaParaBusqueda(ByVal idEmpresa As Integer, ByVal idNorma As Integer, ByVal opcion As Integer) As DsNorma
    Function ConsultarNormaPorDescripcionAndTipoAuditoriaParaBusqueda(ByVal idEmpresa As Integer, ByVal descripcionNorma As String, ByVal opcion As Integer) As DsNorma
    ''' <summary>
    ''' Unlike the search lookups above, takes no opcion argument.
    ''' </summary>
    Function ConsultarNormaPorDescripcionAndIdEmpresaParaGuarde(ByVal idEmpresa As Integer, ByVal descripcionNorma As String) As DsNorma
    Function GuardarNorma(ByVal norma As DsNorma, ByVal db As IDataBase) As Integer

End Interface
End Namespace
