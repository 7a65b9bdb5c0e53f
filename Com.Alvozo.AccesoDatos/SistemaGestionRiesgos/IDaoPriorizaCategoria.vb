Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Declares storage for two category-prioritisation inputs of a study. Churman ratings are
    ''' saved row by row and deleted as a whole dataset, and Delphy data is saved as a dataset and
    ''' deleted by study id. Writes take a caller-supplied IDataBase. Reads key on study id, and the
    ''' Churman total is further narrowed to one study category.
    ''' </summary>
    Public Interface IDaoPriorizaCategoria
        Function GuardarCalificacionChurman(ByVal filaCalificacion As DsCalificacion.TblCalificacionRow, ByVal db As IDataBase) As Integer
        Function ConsultarPuntajeChurman(ByVal idEstudio As Integer) As DataSet
        Sub EliminarCalificacionChurman(ByVal calificacion As DsCalificacion, ByVal db As IDataBase)
        Function ConsultarCalificacionChurmanPoridEstudio(ByVal idEstudio As Integer) As DsCalificacion
        Function ConsultarTotalChurmanPorIdEstudioAndPorIdEstudioCategoria(ByVal idEstudio As Integer, ByVal idEstudioCategoria As Integer) As DsCalificacion
        Function GuardarDelphy(ByVal delphy As DsDelphy, _
                               ByVal db As IDataBase) As Integer
        Function ConsultarDelphy(ByVal idEstudio As Integer) As DsDelphy
    Sub EliminarDelphy(ByVal idEstudio As Integer, ByVal db As AccesoDatos.IDataBase)

    End Interface

End Namespace
