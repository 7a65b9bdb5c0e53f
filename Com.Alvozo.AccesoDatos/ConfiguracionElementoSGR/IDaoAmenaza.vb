' Defines the data-access operations for threats (amenazas): saving, looking them up by id,
' company, description or code, counting their links, deleting them and flagging operative-event
' occurrence. Save, delete and the occurrence update take the caller's IDataBase. Lookups, counts
' and the deletion-user update take none.
Imports Com.Alvozo.LogicaNegocio


Namespace ConfiguracionElementoSGR

    Public Interface IDaoAmenaza
        Function GuardarAmenaza(ByVal amenaza As DsAmenaza, ByVal db As IDataBase) As Integer
        Function ConsultarAmenazaPoridAmenaza(ByVal idAmenaza As Integer) As DsAmenaza
        Function ConsultarAmenazaPoridEmpresa(ByVal idEmpresa As Integer) As DsAmenaza
        Function ConsultarAmenazaPoridEmpresaAnddescripcionAmenaza(ByVal idEmpresa As Integer, ByVal descripcionAmenaza As String) As DsAmenaza
        ''' <summary>
        ''' Each of the three Contar methods returns an Integer count for the given threat id, so a
        ''' caller can check them before calling EliminarAmenaza.
        ''' </summary>
        Function ContarAmenazaEnRiesgoAmenaza(ByVal id As Integer) As Integer
        Function ContarAmenazaEnEstudioAmenaza(ByVal id As Integer) As Integer
        Function ContarAmenazaEnAmenazaControl(ByVal id As Integer) As Integer
        Function ConsultarAmenazaPoridAmenazaAndPoridEmpresa(ByVal idAmenaza As Integer, ByVal idEmpresa As Integer) As DsAmenaza
        ''' <summary>
        ''' Has the same parameters and return type as the Consultar lookup by company and
        ''' description, but is a separate member.
        ''' </summary>
        Function BuscarAmenazaPoridEmpresaAnddescripcionAmenaza(ByVal idEmpresa As Integer, ByVal descripcionAmenaza As String) As DsAmenaza
        Function ConsultarAmenazaPoridEmpresaAndcodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsAmenaza
        Sub EliminarAmenaza(ByVal id As Integer, ByVal db As IDataBase)
        ''' <summary>
        ''' Records which user deletes the threat and takes no IDataBase, so it is not joined to the
        ''' delete call's database.
        ''' </summary>
        Sub ActualizarUsuarioParaEliminacionDeAmenaza(ByVal id As Integer, ByVal idUsuario As Integer)
        Sub ActualizarOcurrenciaEventoOperativo(ByVal idAmenaza As Integer, ByVal eventoOperativo As Boolean, ByVal db As IDataBase)
    End Interface

End Namespace
