Imports Com.Alvozo.LogicaNegocio
Imports System.Data.SqlClient

Namespace ConfiguracionEmpresa
    ''' <summary>
    ''' Organizational areas per company. Save and delete take the caller's IDataBase; the update
    ''' methods do not.
    ''' </summary>
    Public Interface IDaoAreaOrganizacional

        Function ConsultarAreaOrganizacionalPoridEmpresa(ByVal idEmpresa As Integer) As DsAreaOrganizacional
        Function ConsultarAreaOrganizacionalPoridZona(ByVal IdZona As Integer) As DsAreaOrganizacional
        Function GuardarAreaOrganizacional(ByVal areaOrganizacional As DsAreaOrganizacional, ByVal db As IDataBase) As Integer

        'Dado el nombre de una Zona y el identificador de la empresa, retorna los elementos relacionados con ella.  
        Function ConsultarAreaOrganizacionalPoridEmpresaAndnombreArea(ByVal idEmpresa As Integer, ByVal nombreZona As String) As DsAreaOrganizacional

        Function ConsultarAreaOrganizacionalPoridArea(ByVal idArea As Integer) As DsAreaOrganizacional
        Sub EliminarAreaOrganizacional(ByVal id As Integer, ByVal db As IDataBase)
        'Cuenta el número de estudios donde este elemento ha sido asociado
        Function ContarAreaOrganizacionalEnEstudioArea(ByVal id As Integer) As Integer
        'Consulta la Area Organizacional dado el identificador de la empresa y el identificador del area organizacional
        Function ConsultarAreaOrganizacionalPoridAreaAndPoridEmpresa(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional

        ''' <summary>
        ''' The name comes first and the company id second, the reverse of
        ''' ConsultarAreaOrganizacionalPoridEmpresaAndnombreArea.
        ''' </summary>
        Function ConsultarAreaOrganizacionalPornombreAreaAndPoridEmpresa(ByVal nombre As String, ByVal idEmpresa As Integer) As DsAreaOrganizacional
        Function ConsultarAreaPoridEmpresaAndCodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsAreaOrganizacional

        ''' <summary>
        ''' Takes only the area id; no flag value is passed.
        ''' </summary>
        Sub ActualizarAreaTieneOficina(ByVal idArea As Integer)

        Sub ActualizarUsuarioParaEliminacionDeArea(ByVal id As Integer, ByVal idUsuario As Integer)

    End Interface

End Namespace
