' Declares data-access contracts for reports and for reading and saving currency and
' operating-line records, nearly all keyed by a company id. Each _Detalle report returns the typed
' DsEventoOperativo, while each _Resumen and _General report returns an untyped DataSet. Filtered
' reports come in pairs, limited either by two Date bounds (FechaDesde, FechaHasta) or by two
' Decimal bounds (RangoDesde, RangoHasta). Members that save, delete or update take an IDataBase
' from the caller, and lookups and reports take none.
Imports Com.Alvozo.LogicaNegocio

#Region "Definição da interface"
''' <summary>
''' For both AreaOrganizacional and ZonaGeografica there is an unfiltered Resumen/Detalle pair, plus
''' Detalle and General variants filtered by a date span and by an amount span.
''' </summary>
Public Interface IDaoAreaOrganizacionalRERO


    Function ReporteCantidadCuantiaPorAreaOrganizacional_Resumen(ByVal IdEmpresa As Integer) As DataSet
    Function ReporteCantidadCuantiaPorAreaOrganizacional_Detalle(ByVal IdEmpresa As Integer) As DsEventoOperativo
    Function ReporteCantidadCuantiaPorZonaGeografica_Resumen(ByVal IdEmpresa As Integer) As DataSet
    Function ReporteCantidadCuantiaPorZonaGeografica_Detalle(ByVal IdEmpresa As Integer) As DsEventoOperativo
    ''' <summary>
    ''' Here the span is two Decimal bounds, while the PeriodoTiempo siblings take two Date bounds
    ''' in the same Desde-then-Hasta order.
    ''' </summary>
    Function ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DsEventoOperativo
    Function ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DsEventoOperativo
    Function ReporteCantCuantiaPorAreaOrganizacionalPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DataSet
    Function ReporteCantCuantiaPorAreaOrganizacionalPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DataSet
    Function ReporteCantCuantiaPorZonaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DsEventoOperativo
    Function ReporteCantCuantiaPorZonaPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DataSet
    Function ReporteCantCuantiaPorZonaPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DsEventoOperativo
    Function ReporteCantCuantiaPorZonaPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DataSet
End Interface

''' <summary>
''' Repeats the full report pattern for CategoriasRiesgo and adds two members outside that naming.
''' These are ReporteUtilizacionDeProvisionPorCategoriaRiesgo and PeriodoRERO, and each returns an
''' untyped DataSet for a company id.
''' </summary>
Public Interface IDaoCategoriaRiesgoRERO

    Function ReporteCantidadCuantiaPorCategoriasRiesgo_Resumen(ByVal IdEmpresa As Integer) As DataSet
    Function ReporteCantidadCuantiaPorCategoriasRiesgo_Detalle(ByVal IdEmpresa As Integer) As DsEventoOperativo
    Function ReporteUtilizacionDeProvisionPorCategoriaRiesgo(ByVal IdEmpresa As Integer) As DataSet
    Function ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DsEventoOperativo
    Function ReporteCantCuantiaPorCategoriaPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DataSet
    Function ReporteCantCuantiaPorCategoriaPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DsEventoOperativo
    Function ReporteCantCuantiaPorCategoriaPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DataSet

    ''' <summary>
    ''' This is the only member in these interfaces that returns the typed DsCategoriaRiesgo.
    ''' </summary>
    Function ConsultarCategoriasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo

    Function PeriodoRERO(ByVal IdEmpresa As Integer) As DataSet

End Interface
#End Region

''' <summary>
''' Lookups by company id or currency id return DsDivisa. The lookups by name and by code and
''' company take a DsDivisa as their search input instead of scalar keys.
''' </summary>
Public Interface IDaoDivisa


    Function ConsultarDivisasPorIdEmpresa(ByVal idEmpresa As Integer) As DsDivisa
    Function ConsultarDivisasPorIdDivisa(ByVal IdDivisa As Integer) As DsDivisa
    Function ObtenerDivisaPorNombre(ByVal divisa As DsDivisa) As DsDivisa
    ''' <summary>
    ''' This is the only write in this interface. It receives the dataset to save and the caller's
    ''' IDataBase and returns an Integer.
    ''' </summary>
    Function GuardarDivisa(ByVal divisa As DsDivisa, ByVal db As IDataBase) As Integer
    Function ObtenerDivisaPorCodigoYEmpresa(ByVal divisa As DsDivisa) As DsDivisa
End Interface

''' <summary>
''' Combines DsLineaOperativa lookups, three members that take the caller's IDataBase, and the same
''' report set as the other report interfaces.
''' </summary>
Public Interface IDaoLineaOperativa
    Function ConsultarLineasOperativasPorIdEmpresa(ByVal idEmpresa As Integer) As DsLineaOperativa
    Function ContarLineasOperativasEnEventoOperativo(ByVal id As Integer) As Integer
    ''' <summary>
    ''' This is a Sub, so it returns no status to the caller.
    ''' </summary>
    Sub EliminarLineaOperativaPorIdentificador(ByVal id As Integer, ByVal db As IDataBase)
    Function ConsultarLineaOperativaPorNombreAndIdEmpresa(ByVal idEmpresa As Integer, ByVal nombreLinea As String) As DsLineaOperativa
    Function ConsultarLineaOperativaPorIdLineaAndIdEmpresa(ByVal idLineaOperativa As Integer, ByVal idEmpresa As Integer) As DsLineaOperativa
    Function ConsultarLineaOperativaPorIdLinea(ByVal IdLineaOperativa As Integer) As DsLineaOperativa
    ''' <summary>
    ''' This has the same parameters as ConsultarLineaOperativaPorNombreAndIdEmpresa but is a
    ''' separate member, so an implementer must supply both.
    ''' </summary>
    Function ConsultaLineaPorNombreAndIdEmpresa(ByVal idEmpresa As Integer, ByVal nombreLinea As String) As DsLineaOperativa
    Function GuardarLineaOperativa(ByVal lineaOperativa As DsLineaOperativa, ByVal db As IDataBase) As Integer
    ''' <summary>
    ''' Like ObtenerDivisaPorCodigoYEmpresa, this takes a whole dataset as its search input.
    ''' </summary>
    Function ObtenerLineaOperativaPorCodigoYEmpresa(ByVal lineaOperativa As DsLineaOperativa) As DsLineaOperativa
    Function ReporteCantidadCuantiaPorLineaOperativa_Resumen(ByVal IdEmpresa As Integer) As DataSet
    Function ReporteCantidadCuantiaPorLineaOperativa_Detalle(ByVal IdEmpresa As Integer) As DsEventoOperativo
    Sub ActualizarUsuario(ByVal idLineaOperativa As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase)
    ''' <summary>
    ''' The filtered variants keep the split used elsewhere, with Detalle returning
    ''' DsEventoOperativo and General returning DataSet.
    ''' </summary>
    Function ReporteCantCuantiaPorLineaOperativaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DsEventoOperativo
    Function ReporteCantCuantiaPorLineaOperativaPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DataSet
    Function ReporteCantCuantiaPorLineaOperativaPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DsEventoOperativo
    Function ReporteCantCuantiaPorLineaOperativaPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DataSet
End Interface
