' Defines the data-access operations for vulnerabilities: lookups by company, description, id or
' code, counting their use in studies, saving and deleting.
Imports Com.Alvozo.LogicaNegocio


Namespace ConfiguracionElementoSGR
    Public Interface IDaoVulnerabilidad
        Function ConsultarVulnerabilidadesPoridEmpresa(ByVal idEmpresa As Integer) As DsVulnerabilidad
        Function ConsultarVulnerabilidadPoridEmpresaAnddescripcionVulnerabilidad(ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsVulnerabilidad
        ''' <summary>
        ''' Has the same signature as the description lookup above, but is a separate member.
        ''' </summary>
        Function ConsultarVulnerabilidadPoridEmpresaAnddescripcionVulnerabilidadValidarNombre(ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsVulnerabilidad

        ''' <summary>
        ''' Declared without an As clause, so it returns Object rather than DsVulnerabilidad.
        ''' </summary>
        Function ConsultarVulnerabilidadPoridVulnerabilidadAndPoridEmpresa(ByVal idVulnerabilidad As Integer, ByVal idEmpresa As Integer)

        'Cuenta el número de estudios donde este elemento ha sido asociado
        Function ContarVulnerabilidadEnEstudioAmenazaVulnerabilidad(ByVal id As Integer) As Integer

        ''' <summary>
        ''' Looks up by vulnerability id alone, with no company scope.
        ''' </summary>
        Function ConsultarVulnerabilidadPoridVulnerabilidad(ByVal idVulnerabilidad As Integer) As DsVulnerabilidad

        Function ConsultarVulnerabilidadPoridEmpresaAndcodigo(ByVal idEmpresa As Integer, ByVal codigo As String) As DsVulnerabilidad

        Function GuardarVulnerabilidad(ByVal vulnerabilidad As DsVulnerabilidad, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Takes the caller's IDataBase, like GuardarVulnerabilidad.
        ''' </summary>
        Sub EliminarVulnerabilidad(ByVal id As Integer, ByVal db As IDataBase)

    End Interface
End Namespace
