Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    ''' <summary>
    ''' Contract for reading and writing a company's RangoPerdida data and linking ranges to threat
    ''' studies; only the save and delete methods receive an IDataBase from the caller, while every
    ''' lookup takes plain ids or values.
    ''' </summary>
    Public Interface IDaoRangoPerdida
        ''' <summary>
        ''' Filters by impact type as well as by company.
        ''' </summary>
        Function ConsultarRangoPerdidasPoridEmpresa(ByVal idEmpresa As Integer, ByVal idTipoImpacto As Integer) As DsRangoPerdida
        ''' <summary>
        ''' The caller supplies the IDataBase the save runs against, unlike the lookups.
        ''' </summary>
        Function GuardarRangoPerdida(ByVal rangoPerdida As DsRangoPerdida, ByVal db As IDataBase) As Integer
        Function ConsultarRangoPerdidasPoridRango(ByVal idRango As Integer) As DsRangoPerdida
        ''' <summary>
        ''' Company first, then the start and end of the range as Decimal.
        ''' </summary>
        Function ConsultarRangoPerdidasPoridEmpresaAndvalorInicialAndvalorFinal(ByVal idEmpresa As Integer, ByVal valorInicial As Decimal, ByVal valorFinal As Decimal) As DsRangoPerdida
        Sub EliminarRangoPerdida(ByVal id As Integer, ByVal db As IDataBase)
        Function ContarRangoPerdidaEnEstudioAmenaza(ByVal id As Integer) As Integer
        ''' <summary>
        ''' Takes only the company id and returns DsRangoPerdidaEstudio, not DsRangoPerdida.
        ''' </summary>
        Function ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(ByVal idEmpresa As Integer) As DsRangoPerdidaEstudio
    ''' <summary>
    ''' The caller passes idTipoImpacto in, rather than getting one back.
    ''' </summary>
    Sub AgregaTipoImpacto(ByVal idEmpresa As Integer, ByVal descripcion As String, ByVal idTipoImpacto As Integer)

    ''' <summary>
    ''' Returns an untyped DataSet, unlike the typed range lookups above.
    ''' </summary>
    Function ConsultarTipoImpacto(ByVal idEmpresa As Integer) As DataSet

    ''' <summary>
    ''' momento is a free String here and below, so lookups must use the same value the writes used.
    ''' </summary>
    Function RangoMayorImpacto(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal momento As String) As DataSet

    Function InsertarCriterioImpactoAmenazaEstudio(ByVal idRango As Integer, ByVal idEstudioAmenaza As Integer, ByVal momento As String, ByVal impacto As Integer, ByVal idRangoElegido As Integer) As Integer

    ''' <summary>
    ''' Argument order differs from InsertarCriterioImpactoAmenazaEstudio; swapped Integer ids would
    ''' still compile.
    ''' </summary>
    Sub ActualizarRangoSeleccionado(ByVal idEstudioAmenaza As Integer, ByVal idRango As Integer, ByVal idRangoElegido As Integer, ByVal valorImpacto As Integer, ByVal momento As String)

    Function ConsultarRangoEnCriterioImpacto(ByVal idEstudioAmenaza As Integer, ByVal momento As String) As DataSet

    End Interface
End Namespace
