' Reads and writes rows of the CuentaPuc table and counts the rows of CuentaEventoOerativo that
' reference an account. Each Consultar method fetches the IDataBase from LocalizadorAccesoDatos,
' fills a plain DataSet and merges its first table into a typed DsCuentaPuc. GuardarCuentaPuc and
' EliminarCuenta instead use the IDataBase passed by the caller, so the caller decides which
' database object runs them. GuardarCuentaPuc picks the private insert or update from the first
' row's idCuentaPuc, and the insert writes the new key back into that row.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace RERO

    Public Class DaoCuentaPuc
        Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc

        ''' <summary>
        ''' Returns all accounts of the company sorted by codigoCuenta ascending, or an empty table
        ''' when the company has none.
        ''' </summary>
        Public Function ConsultarCuentasPucPorIdEmpresa(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCuentaPuc Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.ConsultarCuentasPucPorIdEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As DsCuentaPuc
            Dim dt As DataSet
            Dim prms() As CmdParameter

            Dim Sql As String = "SELECT * FROM CuentaPuc WHERE idEmpresa = @idEmpresa ORDER BY codigoCuenta ASC"

            ds = New DsCuentaPuc
            dt = New DataSet

            ReDim prms(0)
            prms(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dt, Sql, CommandType.Text, prms)

            'Merge de la informacion

            ds.TblCuentaPuc.Merge(dt.Tables(0))
            ' Merge copies the SELECT * rows into TblCuentaPuc by column name, so each CuentaPuc
            ' column is matched to the typed column of the same name.
            Return ds
        End Function

        ''' <summary>
        ''' Matches company, codigoCuenta and nombreCuenta exactly. No wildcard is added to the
        ''' name, unlike ConsultarCuentaPorDescripcion.
        ''' </summary>
        Public Function ConsultarCuentaPorNombreAndCodigoAndidEmpresa(ByVal idEmpresa As Integer, ByVal codigoCuenta As Integer, ByVal nombreCuenta As String) As Com.Alvozo.LogicaNegocio.DsCuentaPuc Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.ConsultarCuentaPorNombreAndCodigoAndidEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As DsCuentaPuc
            Dim dt As DataSet
            Dim prms() As CmdParameter

            Dim Sql As String = "SELECT * FROM CuentaPuc WHERE idEmpresa = @idEmpresa  AND codigoCuenta = @codigoCuenta  AND nombreCuenta = @nombreCuenta"

            ds = New DsCuentaPuc
            dt = New DataSet

            ReDim prms(2)
            prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            prms(1) = New CmdParameter("@codigoCuenta", codigoCuenta)
            prms(2) = New CmdParameter("@nombreCuenta", nombreCuenta)

            db.ExecuteQuery(dt, Sql, CommandType.Text, prms)

            'Merge de la informacion

            ds.TblCuentaPuc.Merge(dt.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Only row 0 of TblCuentaPuc is saved, and an empty table fails at that index. A NULL
        ''' idCuentaPuc, or an id of 0 or less, goes to InsertarCuentaPuc; a positive id goes to
        ''' ActualizarCuentaPuc. A new row with a NULL id is inserted and gets its key, so saving
        ''' the same dataset again takes the update branch.
        ''' </summary>
        Public Function GuardarCuentaPuc(ByVal cuenta As Com.Alvozo.LogicaNegocio.DsCuentaPuc, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.GuardarCuentaPuc
            If (Not cuenta.TblCuentaPuc(0).IsidCuentaPucNull) Then
                If (cuenta.TblCuentaPuc(0).idCuentaPuc > 0) Then
                    Return ActualizarCuentaPuc(cuenta, db)
                Else
                    Return InsertarCuentaPuc(cuenta, db)
                End If
            Else
                Return InsertarCuentaPuc(cuenta, db)
            End If
        End Function
        ''' <summary>
        ''' The batch ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the identity this
        ''' INSERT generated in its own scope, converted to the Integer key.
        ''' </summary>
        Private Function InsertarCuentaPuc(ByVal cuenta As Com.Alvozo.LogicaNegocio.DsCuentaPuc, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
            Dim idCuentaPuc As Integer
            Dim prms() As CmdParameter
            Dim Sql As String = "INSERT INTO CuentaPuc (" & _
                                                        vbTab & "idEmpresa," & _
                                                        vbTab & "codigoCuenta," & _
                                                        vbTab & "nombreCuenta, codigo) " & _
                                                        "VALUES(" & _
                                                        vbTab & "@idEmpresa," & _
                                                        vbTab & "@codigoCuenta," & _
                                                        vbTab & "@nombreCuenta, @codigo); SELECT SCOPE_IDENTITY();"


            ReDim prms(3)
            prms(0) = New CmdParameter("@idEmpresa", cuenta.TblCuentaPuc(0).idEmpresa)
            prms(1) = New CmdParameter("@codigoCuenta", cuenta.TblCuentaPuc(0).codigoCuenta)
            prms(2) = New CmdParameter("@nombreCuenta", cuenta.TblCuentaPuc(0).nombreCuenta)
            prms(3) = New CmdParameter("@codigo", cuenta.TblCuentaPuc(0).codigo)

            idCuentaPuc = db.ExecuteScalar(Sql, CommandType.Text, prms)
            ' Writes the new key back into the row, so a later GuardarCuentaPuc on the same
            ' dataset updates instead of inserting a second copy.
            cuenta.TblCuentaPuc(0).idCuentaPuc = idCuentaPuc
            Return idCuentaPuc
        End Function

        ''' <summary>
        ''' Overwrites every non-key column, idEmpresa included, of the row whose key is
        ''' idCuentaPuc, and returns that key unchanged. If no row has that id, the UPDATE changes
        ''' nothing and the id is still returned.
        ''' </summary>
        Private Function ActualizarCuentaPuc(ByVal cuenta As Com.Alvozo.LogicaNegocio.DsCuentaPuc, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer
            Dim prms() As CmdParameter
            Dim Sql As String =
                "UPDATE CuentaPuc SET " & _
                        "idEmpresa = @idEmpresa, " & _
                        "codigoCuenta = @codigoCuenta, " & _
                        "nombreCuenta = @nombreCuenta, codigo = @codigo " & _
                        "WHERE idCuentaPuc = @idCuentaPuc"

            ' Five slots, upper bound 4, one for the key and one for each column written.
            ReDim prms(4)
            prms(0) = New CmdParameter("@idCuentaPuc", cuenta.TblCuentaPuc(0).idCuentaPuc)
            prms(1) = New CmdParameter("@idEmpresa", cuenta.TblCuentaPuc(0).idEmpresa)
            prms(2) = New CmdParameter("@codigoCuenta", cuenta.TblCuentaPuc(0).codigoCuenta)
            prms(3) = New CmdParameter("@nombreCuenta", cuenta.TblCuentaPuc(0).nombreCuenta)
            prms(4) = New CmdParameter("@codigo", cuenta.TblCuentaPuc(0).codigo)

            db.ExecuteCommand(Sql, CommandType.Text, prms)

            Return cuenta.TblCuentaPuc(0).idCuentaPuc
        End Function

        Public Function ConsultarCuentaPorCodigo(ByVal codigoCuenta As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCuentaPuc Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.ConsultarCuentaPorCodigo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As DsCuentaPuc
            Dim dt As DataSet
            Dim prms() As CmdParameter

            Dim Sql As String = "SELECT * FROM CuentaPuc WHERE codigoCuenta = @codigoCuenta AND idEmpresa = @idEmpresa"

            ds = New DsCuentaPuc
            dt = New DataSet

            ReDim prms(1)
            prms(0) = New CmdParameter("@codigoCuenta", codigoCuenta)
            prms(1) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dt, Sql, CommandType.Text, prms)

            'Merge de la informacion

            ds.TblCuentaPuc.Merge(dt.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' The name is wrapped in %, so "caja" matches any account name that contains it. A % or _
        ''' inside nombreCuenta also acts as a LIKE wildcard.
        ''' </summary>
        Public Function ConsultarCuentaPorDescripcion(ByVal nombreCuenta As String, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCuentaPuc Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.ConsultarCuentaPorDescripcion
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As DsCuentaPuc
            Dim dt As DataSet
            Dim prms() As CmdParameter

            Dim Sql As String = "SELECT * FROM CuentaPuc WHERE idEmpresa = @idEmpresa  AND nombreCuenta like @nombreCuenta"

            ds = New DsCuentaPuc
            dt = New DataSet

            ReDim prms(1)
            prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            prms(1) = New CmdParameter("@nombreCuenta", "%" & nombreCuenta & "%")

            db.ExecuteQuery(dt, Sql, CommandType.Text, prms)

            'Merge de la informacion

            ds.TblCuentaPuc.Merge(dt.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Looks up by key only, with no company filter; an unknown id gives an empty TblCuentaPuc.
        ''' </summary>
        Public Function ConsultarCuentaPoridentificador(ByVal idCuentaPuc As Integer) As Com.Alvozo.LogicaNegocio.DsCuentaPuc Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.ConsultarCuentaPoridentificador
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As DsCuentaPuc
            Dim dt As DataSet
            Dim prms() As CmdParameter

            Dim Sql As String = "SELECT * FROM CuentaPuc WHERE idCuentaPuc = @idCuentaPuc"

            ds = New DsCuentaPuc
            dt = New DataSet

            ReDim prms(0)
            prms(0) = New CmdParameter("@idCuentaPuc", idCuentaPuc)

            db.ExecuteQuery(dt, Sql, CommandType.Text, prms)

            'Merge de la informacion

            ds.TblCuentaPuc.Merge(dt.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Counts the CuentaEventoOerativo rows that point to the account, and the COUNT comes back
        ''' through ExecuteScalar converted to Integer. A result of 0 means no row there references
        ''' it.
        ''' </summary>
        Public Function ContarCuentaEnCuentaRegistroDeEvento(ByVal idCuentaPuc As Integer) As Integer Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.ContarCuentaEnCuentaRegistroDeEvento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim prms() As CmdParameter
            Dim Sql As String = "SELECT COUNT(*) FROM CuentaEventoOerativo " & _
                    " WHERE idCuentaPuc = @idCuentaPuc"

            ReDim prms(0)
            prms(0) = New CmdParameter("@idCuentaPuc", idCuentaPuc)

            Return db.ExecuteScalar(Sql, CommandType.Text, prms)
        End Function

        ''' <summary>
        ''' Deletes by key using the caller's IDataBase and checks no references first;
        ''' ContarCuentaEnCuentaRegistroDeEvento is the method that reports whether rows still point
        ''' to the account.
        ''' </summary>
        Public Sub EliminarCuenta(ByVal idCuentaPuc As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.EliminarCuenta
            Dim prms() As CmdParameter
            Dim Sql As String = "DELETE FROM CuentaPuc WHERE idCuentaPuc = @idCuentaPuc"


            ReDim prms(0)
            prms(0) = New CmdParameter("@idCuentaPuc", idCuentaPuc)
            db.ExecuteCommand(Sql, CommandType.Text, prms)
        End Sub

        ''' <summary>
        ''' Matches on the text column codigo, which is separate from the integer codigoCuenta used
        ''' by ConsultarCuentaPorCodigo.
        ''' </summary>
        Public Function ConsultarCuentaPorCodigoAndidEmpresa(ByVal idEmpresa As Integer, ByVal codigo As String) As Com.Alvozo.LogicaNegocio.DsCuentaPuc Implements Com.Alvozo.AccesoDatos.RERO.IDaoCuentaPuc.ConsultarCuentaPorCodigoAndidEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim ds As DsCuentaPuc
            Dim dt As DataSet
            Dim prms() As CmdParameter

            Dim Sql As String = "SELECT * FROM CuentaPuc WHERE idEmpresa = @idEmpresa AND codigo = @codigo"

            ds = New DsCuentaPuc
            dt = New DataSet

            ReDim prms(1)
            prms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            prms(1) = New CmdParameter("@codigo", codigo)

            db.ExecuteQuery(dt, Sql, CommandType.Text, prms)

            'Merge de la informacion

            ds.TblCuentaPuc.Merge(dt.Tables(0))
            Return ds
        End Function
    End Class


End Namespace
