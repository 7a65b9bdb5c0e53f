' Declares access for linking operational events to PUC accounts. It fetches the accounts to
' relate for an event and company, then inserts one link row and returns an Integer.
Imports Com.Alvozo.LogicaNegocio
Imports System.Data.SqlClient


Namespace RERO
Public Interface IDaoEventoCuentaPUC

    Function ConsultarEventoCuentasPUCParaRelacionar( _
                    ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) _
                    As DsEventoCuentaPUC

    Function InsertarEventoCuentaPUC(ByVal fila As DsEventoCuentaPUC.TblEventoCuentaPUCRow, ByVal db As IDataBase) As Integer

End Interface
End Namespace
