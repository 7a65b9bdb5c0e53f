' Declares the data-access contract for links between a study's threats and vulnerabilities. The
' three listing queries are scoped by idEstudioAmenaza and idEmpresa. The insert, the delete and
' the existence check take the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioAmenazaVulnerabilidad

        Function ConsultarVulnerabilidadesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaVulnerabilidad

        Sub EliminarEstudioAmenazaVulnerabilidad(ByVal id As Integer, ByVal db As IDataBase)

        Function InsertarEstudioAmenazaVulnerabilidad(ByVal estudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidadRow, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Takes the same row type as the insert and returns an Integer. A caller can therefore
        ''' test a candidate row and then insert it on the same db object.
        ''' </summary>
        Function ConsultarExistenciaRelacionAmenazaVulnerabilidad(ByVal fila As DsEstudioAmenazaVulnerabilidad.TblEstudioAmenazaVulnerabilidadRow, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' The two search variants differ only in the third parameter: a description String here,
        ''' an idVulnerabilidad Integer in the next.
        ''' </summary>
        Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, _
                                                                            ByVal idEmpresa As Integer, _
                                                                            ByVal descripcionVulnerabilidad As String) As DsEstudioAmenazaVulnerabilidad

        Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(ByVal idEstudioAmenaza As Integer, _
                                                                                 ByVal idEmpresa As Integer, _
                                                                                 ByVal idVulnerabilidad As Integer) As DsEstudioAmenazaVulnerabilidad

    End Interface

End Namespace
