' Declares data access for audit objectives: company lists and searches, lookups by id, by name
' for saving and by audit plan, all returning DsObjetivoAuditoria; only the save takes an
' IDataBase.
Imports Com.Alvozo.LogicaNegocio

Namespace PlanAuditoria


Public Interface IDaoObjetivoAuditoria

    Function ConsultarObjetivosAuditoriaPorEmpresa(ByVal idEmpresa As Integer) As DsObjetivoAuditoria
    ''' <summary>
    ''' Takes the objective id before the company id, the reverse of
    ''' ConsultarObjetivoAudPorNombreAndIdEmpresaParaGuarde below.
    ''' </summary>
    Function ConsultarObjetivoAuditoriaPorIdentificadorParaBusqueda(ByVal idObjetivoAuditoria As Integer, ByVal idEmpresa As Integer) As DsObjetivoAuditoria
    Function ConsultarObjetivoAuditoriaPorDescripcionParaBusqueda(ByVal descripcionObjetivoAud As String, ByVal idEmpresa As Integer) As DsObjetivoAuditoria
    Function ConsultarObjetivoAuditoriaPorId(ByVal idObjetivoAuditoria As Integer) As DsObjetivoAuditoria
    Function ConsultarObjetivoAudPorNombreAndIdEmpresaParaGuarde(ByVal idEmpresa As Integer, ByVal descripcionObjetivoAud As String) As DsObjetivoAuditoria
    Function GuardarObjetivoAuditoria(ByVal objetivoAud As DsObjetivoAuditoria, ByVal db As IDataBase) As Integer
    Function ConsultarObjetivosAudSeleccionados(ByVal idPlanAuditoria As Integer) As DsObjetivoAuditoria
End Interface


End Namespace
