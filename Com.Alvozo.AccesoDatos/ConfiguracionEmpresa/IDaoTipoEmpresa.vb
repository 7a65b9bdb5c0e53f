' Declares data access for tipo empresa: three reads return DsTipoEmpresa, and GuardarTipoEmpresa
' takes an IDataBase and returns an Integer.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoTipoEmpresa
    Function ConsultarTipoEmpresasPoridTipoEmpresa(ByVal IdTipoEmpresa As Integer) As DsTipoEmpresa
    Function GuardarTipoEmpresa(ByVal tipoE As DsTipoEmpresa, ByVal db As IDataBase) As Integer
    Function ConsultarTipoEmpresasPornombreTipoEmpresa(ByVal nombreTipoEmpresa As String) As DsTipoEmpresa
    Function ConsultarTipoEmpresa() As DsTipoEmpresa
End Interface
End Namespace
