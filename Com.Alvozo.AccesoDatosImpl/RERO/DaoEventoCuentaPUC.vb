' Reads and stores the links between an operating event and a company's accounts in the
' CuentaEventoOperativo table. The query gets its own database object from the service locator and
' returns every account of the company with that event's link, if any. The insert runs on a
' database object the caller passes in. It adds one link row and writes the new identity back into
' the row it was given.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Namespace RERO
    Public Class DaoEventoCuentaPUC
        Implements Com.Alvozo.AccesoDatos.RERO.IDaoEventoCuentaPUC

        Public Function ConsultarEventoCuentasPUCParaRelacionar(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As LogicaNegocio.DsEventoCuentaPUC Implements AccesoDatos.RERO.IDaoEventoCuentaPUC.ConsultarEventoCuentasPUCParaRelacionar
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim consulta As String

            ' The event filter sits in the ON clause so accounts with no link still appear; ISNULL
            ' then gives them idCuentaEventoOperativo 0 and valor 0, which marks them as unlinked.
            consulta = "SELECT cp.idCuentaPuc, cp.codigoCuenta, cp.nombreCuenta, ISNULL(ec.idCuentaEventoOperativo,0) AS idCuentaEventoOperativo, ISNULL(ec.valor,0) AS valor " & _
                            "FROM CuentaPuc cp LEFT OUTER JOIN CuentaEventoOperativo ec ON ec.idCuentaPuc = cp.idCuentaPuc AND ec.idEventoOperativo = @idEventoOperativo " & _
                            "WHERE cp.idEmpresa = @idEmpresa "

            Dim ret As New DsEventoCuentaPUC
            Dim dr As New DataSet
            db.ExecuteQuery(dr, consulta, CommandType.Text, New CmdParameter() {New CmdParameter("@idEventoOperativo", idEventoOperativo), New CmdParameter("@idEmpresa", idEmpresa)})
            ' Only the first result table is merged into the typed table.
            ret.TblEventoCuentaPUC.Merge(dr.Tables(0))
            Return ret
        End Function

        Public Function InsertarEventoCuentaPUC(ByVal fila As DsEventoCuentaPUC.TblEventoCuentaPUCRow, ByVal db As IDataBase) As Integer Implements AccesoDatos.RERO.IDaoEventoCuentaPUC.InsertarEventoCuentaPUC
            Dim id As Integer
            Dim consulta As String
            ' SCOPE_IDENTITY returns the identity created by this insert, not one from a trigger
            ' or another session.
            consulta = "INSERT INTO CuentaEventoOperativo (	idEventoOperativo,idCuentaPuc, valor) VALUES(@idEventoOperativo,	@idCuentaPuc, @valor); SELECT SCOPE_IDENTITY(); "

            id = db.ExecuteScalar(consulta, CommandType.Text, New CmdParameter() {New CmdParameter("@idEventoOperativo", fila.idEventoOperativo), _
                                                                               New CmdParameter("@idCuentaPuc", fila.idCuentaPuc), _
                                                                               New CmdParameter("@valor", fila.valor)
                                                                              })
            ' Storing the id on the row lets the caller see the new key without reading it again.
            fila.idCuentaEventoOperativo = id
            Return id
        End Function
    End Class
End Namespace
