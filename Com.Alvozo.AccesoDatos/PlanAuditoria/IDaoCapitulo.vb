' Declares data access for capitulos: lookups by empresa, id, descripcion or tipo de auditoria
' return DsCapitulo, while the tipo capitulo and norma lists return DsTipoCapitulo and DsNorma.
' GuardarCapitulo takes an IDataBase and returns an Integer, and ConsultarNormasPorCapitulo also
' reads through a caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes.Singleton

Namespace PlanAuditoria
Public Interface IDaoCapitulo

    Function ConsultarCapitulosPorEmpresa(ByVal idEmpresa As Integer) As DsCapitulo

    Function ConsultarCapituloPorId(ByVal idCapitulo As Integer) As DsCapitulo

    Function ConsultarCapituloPorDescripcionAndIdEmpresaParaGuarde(ByVal idEmpresa As Integer, ByVal descripcionCapitulo As String) As DsCapitulo

    Function GuardarCapitulo(ByVal capitulo As DsCapitulo, ByVal db As IDataBase) As Integer

    Function ConsultarCapituloPorIdentificadorParaBusqueda(ByVal idCapitulo As Integer, ByVal idEmpresa As Integer) As DsCapitulo

    ''' <summary>
    ''' Has the same parameters as the ParaGuarde lookup but is a separate member used for the
    ''' search path.
    ''' </summary>
    Function ConsultarCapituloPorDescripcionParaBusqueda(ByVal idEmpresa As Integer, ByVal descripcionCapitulo As String) As DsCapitulo

    Function ConsultarTipoCapitulos() As DsTipoCapitulo

    Function ConsultarCapitulosPorEmpresaAndTipoAuditoria(ByVal idEmpresa As Integer, ByVal opcion As Integer) As DsCapitulo

    Function ConsultarNormasPorCapitulo(ByVal idCapitulo As Integer, ByVal db As IDataBase) As DsNorma

    Function ObtenerPEdeCapituloParaAuditoriaCumplNormas(ByVal idCapitulo As Integer) As DsCapitulo

    ''' <summary>
    ''' Takes no IDataBase, unlike GuardarCapitulo, and returns nothing.
    ''' </summary>
    Sub GuardarPEyRRDeAuditoriaCumplNormasParaCapitulo(ByVal capitulo As DsCapitulo)


    Function ConsultarDatosCapituloPorIdPlanMejoramientoAuditoria(ByVal idPlanMejoramientoAuditoria As Integer) As DsCapitulo

End Interface
End Namespace
