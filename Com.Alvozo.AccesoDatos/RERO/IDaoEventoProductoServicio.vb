' Declares access for linking operational events to products and services. It fetches candidates
' for an event and company, then inserts one link row on a caller's handle, returning Object since
' no As clause is given.
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
Public Interface IDaoEventoProductoServicio
    Function ConsultarEventoProductosServicioParaRelacionar( _
                    ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) _
                    As DsEventoProductoServicio

    Function InsertarEventoProductoServicio( _
                    ByVal fila As DsEventoProductoServicio.TblEventoProductoServicioRow, ByVal db As IDataBase)
End Interface
End Namespace
