' Declares data access for zona geografica records: lookups by empresa, zona id, name or codigo
' return DsZonaGeografica, ContarZonaGeograficaEnAreaOrganizacional returns an Integer, and
' GuardarZonaGeografica and EliminarZonaGeografica take the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoZonaGeografica

    Function ConsultarZonaGeograficasPoridEmpresa(ByVal idEmpresa As Integer) As DsZonaGeografica

    Function ConsultarZonaGeograficasPoridZona(ByVal IdZona As Integer) As DsZonaGeografica

    Function GuardarZonaGeografica(ByVal zonaGeografica As DsZonaGeografica, ByVal db As IDataBase) As Integer

    Function ConsultarZonaGeograficasPoridEmpresaAndnombreZona(ByVal idEmpresa As Integer, ByVal nombreZona As String) As DsZonaGeografica

    ''' <summary>
    ''' Takes only the zona id, and the result is a bare Integer.
    ''' </summary>
    Function ContarZonaGeograficaEnAreaOrganizacional(ByVal id As Integer) As Integer

    Sub EliminarZonaGeografica(ByVal id As Integer, ByVal db As IDataBase)

    Function ConsultarZonaPoridEmpresaAndCodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsZonaGeografica

End Interface
End Namespace
