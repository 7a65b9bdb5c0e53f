' Declares data access for a company's loss types and for loss-type reports. It covers lookups by
' id, description or code, and saving, which returns Object since no As clause is given. Each
' report comes as a summary or general DataSet plus a detail DsEventoOperativo. The reports filter
' by company alone, by a date range, or by an amount range.
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
Public Interface IDaoTipoPerdida

#Region "CU006 - Registrar pérdidas o progreso en los riesgos operativos ocurridos"

#Region "CU006-AC0001 - Definir los tipos de pérdidas"

    Function ConsultarTiposDePerdidaPorIdEmpresa(ByVal idEmpresa As Integer) As DsTipoPerdida

    Function ConsultarTipoPerdidaPorIdTipoPerdida(ByVal idTipoPerdida As Integer) As DsTipoPerdida

    Function ConsultarTipoPerdidaPorDescripcionAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcionTipo As String) As DsTipoPerdida

    Function GuardarTipoPerdida(ByVal tipoPerdida As DsTipoPerdida, ByVal db As IDataBase)

    Function ConsultarTipoPerdidaPorCodigoAndIdEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As DsTipoPerdida

#End Region

#End Region

#Region "CU013 - Reportes"

#Region "CU006-AC005"

    Function ReporteCantidadCuantiaPorTipoPerdida_Resumen(ByVal IdEmpresa As Integer) As DataSet

    Function ReporteCantidadCuantiaPorTipoPerdida_Detalle(ByVal IdEmpresa As Integer) As DsEventoOperativo

    ''' <summary>
    ''' The range is given by two Date values, FechaDesde and FechaHasta.
    ''' </summary>
    Function ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_Detalle(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DsEventoOperativo

    Function ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_General(ByVal IdEmpresa As Integer, ByVal FechaDesde As Date, ByVal FechaHasta As Date) As DataSet

    ''' <summary>
    ''' The range is given as two Decimal amounts, RangoDesde and RangoHasta.
    ''' </summary>
    Function ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_Detalle(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DsEventoOperativo

    Function ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_General(ByVal IdEmpresa As Integer, ByVal RangoDesde As Decimal, ByVal RangoHasta As Decimal) As DataSet

#End Region

#End Region

End Interface
End Namespace
