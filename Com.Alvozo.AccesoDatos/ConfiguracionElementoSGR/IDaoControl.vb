' Defines the data-access operations for controls: saving, lookups by id, class, effectiveness,
' company, description or code, counting where a control is used, deleting, and recording the
' deleting user. Save, delete and one id lookup take the caller's IDataBase. The rest take none.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoControl
        Function GuardarControl(ByVal control As DsControl, ByVal db As IDataBase) As Integer

        Function ConsultarControlPoridControl(ByVal idControl As Integer) As DsControl

        Function ConsultarControlPoridClase(ByVal idClase As Integer) As DsControl

        Function ConsultarControlPoridEfectividadControl(ByVal idEfectividadControl As Integer) As DsControl

        Function ConsultarControlPoridEmpresa(ByVal idEmpresa As Integer) As DsControl

        ''' <summary>
        ''' Has the same signature as the ValidarNombre variant below; the two stay separate
        ''' members, so callers pick one by name.
        ''' </summary>
        Function ConsultarControlPordescripcionControlAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsControl

        Function ConsultarControlPordescripcionControlAndidEmpresaValidarNombre(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsControl

        ''' <summary>
        ''' Scopes the id lookup to a company, unlike ConsultarControlPoridControl, which takes the
        ''' id alone.
        ''' </summary>
        Function ConsultarControlPoridControlAndPoridEmpresa(ByVal idControl As Integer, ByVal idEmpresa As Integer) As DsControl

        'Cuenta el número de estudios donde este elemento ha sido asociado
        Function ContarControlEnEstudio(ByVal id As Integer) As Integer

        'Cuenta el número de Amenazas Control donde este elemento ha sido asociado
        Function ContarControlEnAmenazaControl(ByVal id As Integer) As Integer
        Function ConsultarControlPorcodigoAndidEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As DsControl
        Sub EliminarControl(ByVal id As Integer, ByVal db As IDataBase)
        ''' <summary>
        ''' Same lookup by id as ConsultarControlPoridControl, but it reads through the IDataBase
        ''' the caller passes.
        ''' </summary>
        Function ConsultarControlPoridControlconDb(ByVal idControl As Integer, ByVal db As IDataBase) As DsControl

        ''' <summary>
        ''' Takes no IDataBase, so it does not share the database that EliminarControl receives.
        ''' </summary>
        Sub ActualizarUsuarioParaEliminacionDeControl(ByVal id As Integer, ByVal idUsuario As Integer)

    End Interface

End Namespace
