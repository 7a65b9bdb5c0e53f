Imports Com.Alvozo.LogicaNegocio


Namespace ConfiguracionElementoSGR
    ''' <summary>
    ''' Threat assignments to risk categories. Only save and delete take the caller's IDataBase.
    ''' </summary>
    Public Interface IDaoRiesgoAmenaza
        Function GuardarRiesgoAmenaza(ByVal riesgoAmenaza As DsRiesgoAmenaza, ByVal db As IDataBase) As Integer

        Function ConsultarRiesgoAmenazaPoridRiesgoAmenaza(ByVal idRiesgoAmenaza As Integer) As DsRiesgoAmenaza
        'Consulta el riesgo amenaza por identificador de la categoria y el identificador de la amenaza en una categoria
        Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza(ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer) As DsRiesgoAmenaza
        'Consultar el riesgo amenaza por categoria
        Function ConsultarRiesgoAmenazaPoridCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenaza
        Function ConsultarRiesgoAmenazaPoridEmpresa(ByVal idEmpresa As Integer) As DsRiesgoAmenaza
        Sub EliminarRiesgoAmenaza(ByVal id As Integer, ByVal db As IDataBase)

        'Cuenta el numero de estudios donde se ha asociado un riesgo-amenaza
        Function ContarRiesgoAmenazaEnRiesgoAmenazaEstudio(ByVal id As Integer) As Integer


        ''' <summary>
        ''' Keyed by study rather than by category or company.
        ''' </summary>
        Function ConsultarRiesgoAmenazaPoridEstudio(ByVal idEstudio As Integer) As DsRiesgoAmenaza


        ''' <summary>
        ''' The category id comes first and the study id second. Both are Integer, so a swap
        ''' compiles unnoticed.
        ''' </summary>
        Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenaza
    End Interface
End Namespace
