' Declares data access for a company's PUC accounts: listing, lookup by id, code, name or code and
' name together, saving, and physical deletion. Each query returns a DsCuentaPuc dataset except
' ContarCuentaEnCuentaRegistroDeEvento, which returns an Integer. Its region groups that count
' with EliminarCuenta.
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
Public Interface IDaoCuentaPuc

#Region "CU004 - Definición del PUC, relación de cuentas de estados contables y clasificación en coso"

#Region "CU004 - AC001 - Definir las cuentas del PUC"

#Region "Consultar las cuentas del PUC segun idEmpresa"

    'Consultar las cuentas del PUC de una empresa
    Function ConsultarCuentasPucPorIdEmpresa(ByVal idEmpresa As Integer) As DsCuentaPuc

#End Region

#Region "Guardar cuentas"

    Function ConsultarCuentaPorNombreAndCodigoAndidEmpresa(ByVal idEmpresa As Integer, ByVal codigoCuenta As Integer, ByVal nombreCuenta As String) As DsCuentaPuc

    ''' <summary>
    ''' Declared with no As clause, so under VB rules it returns Object and callers get no typed
    ''' result.
    ''' </summary>
    Function GuardarCuentaPuc(ByVal cuenta As DsCuentaPuc, ByVal db As IDataBase)

#End Region

#End Region

#Region "CU004 - AC002 - Eliminar cuentas del PUC"

#Region "Consultar por Identificador de cuenta"

    'Consultar por identificador de cuenta
    Function ConsultarCuentaPoridentificador(ByVal idCuentaPuc As Integer) As DsCuentaPuc


#End Region

#Region "Verificar que ningún evento se encuentre relacionado con una cuenta antes de ser eliminada"

    'Verificar que no haya registros relacionados con esa cuenta
    Function ConsultarCuentaPorCodigo(ByVal codigoCuenta As Integer, ByVal idEmpresa As Integer) As DsCuentaPuc

    Function ConsultarCuentaPorDescripcion(ByVal nombreCuenta As String, _
                                           ByVal idEmpresa As Integer) As DsCuentaPuc

    ''' <summary>
    ''' Returns an Integer count keyed by account id; the region puts this check alongside
    ''' EliminarCuenta.
    ''' </summary>
    Function ContarCuentaEnCuentaRegistroDeEvento(ByVal idCuentaPuc As Integer) As Integer

    'Eliminar fisicamente una cuenta
    Sub EliminarCuenta(ByVal idCuentaPuc As Integer, ByVal db As IDataBase)

#End Region

#End Region

#End Region

    ''' <summary>
    ''' Takes the code as a String, while ConsultarCuentaPorCodigo and
    ''' ConsultarCuentaPorNombreAndCodigoAndidEmpresa take it as an Integer.
    ''' </summary>
    Function ConsultarCuentaPorCodigoAndidEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As DsCuentaPuc


End Interface
End Namespace
