' Defines the data-access operations for control objectives: lookups by company, objective id,
' description or code, saving, deleting, and recording the deleting user.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    Public Interface IDaoObjetivoControl
        Function ConsultarObjetivoControlPoridEmpresa(ByVal idEmpresa As Integer) As DsObjetivoControl
        Function ConsultarObjetivoControlPoridObjetivo(ByVal idObjetivo As Integer) As DsObjetivoControl
        ''' <summary>
        ''' Has the same signature as the next member; the two stay separate, so callers choose by
        ''' name.
        ''' </summary>
        Function ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivoValidarNombre(ByVal idEmpresa As Integer, ByVal descripcionObjetivo As String) As DsObjetivoControl
        Function ConsultarObjetivoControlPoridEmpresaAnddescripcionObjetivo(ByVal idEmpresa As Integer, ByVal descripcionObjetivo As String) As DsObjetivoControl
        Function ConsultarObjetivoControlPorcodigoAndidEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As DsObjetivoControl
        Function GuardarObjetivoControl(ByVal objetivo As DsObjetivoControl, ByVal db As IDataBase) As Integer
        ''' <summary>
        ''' Delete takes the caller's IDataBase, like GuardarObjetivoControl.
        ''' </summary>
        Sub EliminarObjetivoControl(ByVal id As Integer, ByVal db As IDataBase)

        ''' <summary>
        ''' Takes no IDataBase, so it does not share the database that EliminarObjetivoControl
        ''' receives.
        ''' </summary>
        Sub ActualizarUsuarioParaEliminacionDeObjetivoControl(ByVal id As Integer, ByVal idUsuario As Integer)

    End Interface
End Namespace
