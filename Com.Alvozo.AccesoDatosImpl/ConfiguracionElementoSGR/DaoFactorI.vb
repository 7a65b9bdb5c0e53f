' Manages the impacted factors (FactorImpactado) that belong to each company. Reads use a database
' from LocalizadorAccesoDatos; writes take the caller's IDataBase so they can join the caller's
' transaction. GuardarFactorI chooses insert or update from the id on row 0 of the typed set. The
' insert writes the new identity back into that row. Only row 0 of TblFactorImpactado is ever
' written, so callers save one factor per call. ConsultarRelacionFactorAmenaza counts how often a
' factor is referenced in FactorImpactadoEstudioAmenaza.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    Public Class DaoFactorI
        Implements IDaoFactorI

#Region "Consultar"
        ''' <summary>
        ''' Returns an untyped DataSet with only the id and name columns, unlike the typed sets
        ''' returned by the other reads.
        ''' </summary>
        Public Function ConsultarFactorI(ByVal idEmpresa As Integer) As System.Data.DataSet Implements IDaoFactorI.ConsultarFactorI
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT idFactorI,nombreFactorI " & _
                                "FROM FactorImpactado " & _
                                "WHERE(idEmpresa = @idEmpresa)"

            Dim ds As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(ds, sql, System.Data.CommandType.Text, params)

            Return ds
        End Function

#End Region

        ''' <summary>
        ''' Row 0 decides the path: a null id or an id of 0 or less inserts, and a positive id
        ''' updates. For example, a new row with idFactorI unset goes to InsertarFactorI, and a row
        ''' loaded with id 12 goes to ActualizarFactorI. Both paths return the factor id boxed as
        ''' Object.
        ''' </summary>
        Public Function GuardarFactorI(ByVal factorI As DsFactorImpactado, ByVal db As IDataBase) As Object Implements IDaoFactorI.GuardarFactorI
            If Not factorI.TblFactorImpactado(0).IsidFactorINull Then

                If factorI.TblFactorImpactado(0).idFactorI > 0 Then

                    Return ActualizarFactorI(factorI, db)
                Else

                    Return InsertarFactorI(factorI, db)
                End If
            Else

                Return InsertarFactorI(factorI, db)
            End If
        End Function


        ''' <summary>
        ''' The batch runs the insert and then SELECT SCOPE_IDENTITY() on the same command, so
        ''' ExecuteScalar returns the identity created by this insert. That id is stored back into
        ''' row 0 so the caller can use it right after saving.
        ''' </summary>
        Public Function InsertarFactorI(ByVal factorI As DsFactorImpactado, ByVal db As IDataBase) As Object Implements IDaoFactorI.InsertarFactorI
            Dim sql As String

            sql = "INSERT INTO FactorImpactado (idEmpresa, nombreFactorI) " & _
                        "VALUES(@idEmpresa, @nombreFactorI); SELECT SCOPE_IDENTITY(); "

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEmpresa", factorI.TblFactorImpactado(0).idEmpresa)
            params(1) = New CmdParameter("@nombreFactorI", factorI.TblFactorImpactado(0).nombreFactorI)

            Dim id As Integer = CInt(db.ExecuteScalar(sql, System.Data.CommandType.Text, params))
            factorI.TblFactorImpactado(0).idFactorI = id
            Return id
        End Function

        ''' <summary>
        ''' Rewrites both idEmpresa and nombreFactorI by primary key, so a factor can be moved to
        ''' another company. The returned id is read from the row, not from the database.
        ''' </summary>
        Public Function ActualizarFactorI(ByVal factorI As DsFactorImpactado, ByVal db As IDataBase) As Object Implements IDaoFactorI.ActualizarFactorI
            Dim sql As String

            sql = "UPDATE FactorImpactado SET " & _
                    "idEmpresa = @idEmpresa, " & _
                    "nombreFactorI = @nombreFactorI " & _
                        "WHERE idFactorI = @idFactorI"

            Dim params(2) As CmdParameter

            params(0) = New CmdParameter("@idEmpresa", factorI.TblFactorImpactado(0).idEmpresa)
            params(1) = New CmdParameter("@nombreFactorI", factorI.TblFactorImpactado(0).nombreFactorI)
            params(2) = New CmdParameter("@idFactorI", factorI.TblFactorImpactado(0).idFactorI)

            db.ExecuteCommand(sql, System.Data.CommandType.Text, params)
            Dim id As Integer = factorI.TblFactorImpactado(0).idFactorI
            Return id
        End Function

        ''' <summary>
        ''' Returns a DsFactorImpactado through a DataSet-typed signature; callers must cast to
        ''' reach TblFactorImpactado. The result is empty if the id does not exist.
        ''' </summary>
        Public Function CargarFactorI(ByVal IdFactorI As Integer) As System.Data.DataSet Implements IDaoFactorI.CargarFactorI
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT * FROM FactorImpactado WHERE idFactorI = @IdFactorI"

            Dim ds As New DsFactorImpactado
            Dim dsTmp As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idFactorI", IdFactorI)

            db.ExecuteQuery(dsTmp, sql, CommandType.Text, params)

            ds.TblFactorImpactado.Merge(dsTmp.Tables(0))

            Return ds

        End Function

        ''' <summary>
        ''' Loads every factor of every company, with no filter.
        ''' </summary>
        Public Function ObtenerFactorI() As Com.Alvozo.LogicaNegocio.DsFactorImpactado Implements IDaoFactorI.ObtenerFactorI
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT * FROM FactorImpactado"

            Dim ds As New DsFactorImpactado
            Dim dsTmp As New DataSet

            db.ExecuteQuery(dsTmp, sql, CommandType.Text)

            ds.TblFactorImpactado.Merge(dsTmp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Deletes by id on the caller's connection. No references are checked here;
        ''' ConsultarRelacionFactorAmenaza is where existing links can be counted.
        ''' </summary>
        Public Sub EliminarFactorI(ByVal IdFactorI As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements IDaoFactorI.EliminarFactorI
            Dim sql As String = "DELETE FROM FactorImpactado WHERE idFactorI = @IdFactorI"
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@IdFactorI", IdFactorI)
            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        Function ConsultarFactorPornombreFactorIAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As Com.Alvozo.LogicaNegocio.DsFactorImpactado Implements IDaoFactorI.ConsultarFactorPornombreFactorIAndidEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM FactorImpactado " & _
                    "WHERE idEmpresa = @idEmpresa  AND nombreFactorI like @descripcion"

            Dim ds As New DsFactorImpactado
            Dim dsTemp As New DataSet

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' The text is wrapped in % on both sides, so the match is a substring match. For
            ' example, "agua" becomes "%agua%" and matches "Red de agua potable". Any % or _ typed
            ' by the user also acts as a wildcard.
            params(1) = New CmdParameter("@descripcion", "%" & descripcion & "%")
            db.ExecuteQuery(dsTemp, sql, System.Data.CommandType.Text, params)
            ds.TblFactorImpactado.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Returns the number of FactorImpactadoEstudioAmenaza rows that reference the factor. A
        ''' result of 0 means no threat study uses it.
        ''' </summary>
        Public Function ConsultarRelacionFactorAmenaza(ByVal idFactorI As Integer) As Integer Implements IDaoFactorI.ConsultarRelacionFactorAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT COUNT(*) FROM FactorImpactadoEstudioAmenaza" & _
                    " WHERE idFactorI = @idFactorI"

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idFactorI", idFactorI)

            Dim num As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, params))

            Return num
        End Function
    End Class
End Namespace
