Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' Links a study area with a study risk category. Only insert and update take the caller's
    ''' IDataBase.
    ''' </summary>
    Public Interface IDaoAreaCategoria
        ''' <summary>
        ''' Takes the area id first and the category id second. Both are Integer, so reversing them
        ''' still compiles.
        ''' </summary>
        Function ConsultarAmenazasEnAreaAndCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria
        Function ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria
        Function InsertarAreaCategoria(ByVal areaCategoria As DsAreaCategoria, ByVal db As IDataBase) As Integer
        Function ActualizarAreaCategoria(ByVal areaCategoria As DsAreaCategoria, ByVal db As IDataBase) As Integer
        ''' <summary>
        ''' Returns a plain DataSet for one study, not the typed DsAreaCategoria used by the members
        ''' above.
        ''' </summary>
        Function ReporteRelacionAreasCategoriasRiesgo(ByVal IdEstudio As Integer) As DataSet
    ''' <summary>
    ''' Like the insert and update members, this receives the caller's IDataBase and returns an
    ''' Integer.
    ''' </summary>
    Function GuardarEscenarioArea(ByVal areaCategoria As Com.Alvozo.LogicaNegocio.DsAreaCategoria, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer

    End Interface
End Namespace
