' Declares two change-history queries, each taking its filters in a DsConsultaCambios dataset and
' returning an untyped DataSet.
Imports System.Data
Imports System.Data.SqlClient
Imports Com.Alvozo.Datos

Namespace Configuracion
Public Interface IPistasAuditoria

    Function ConsultarCambiosEnTabla(ByVal parametrosConsultaCambios As DsConsultaCambios) As DataSet
    Function ConsultarCambiosEnTablasEstudio(ByVal parametrosConsultaCambios As DsConsultaCambios) As DataSet

End Interface
End Namespace
