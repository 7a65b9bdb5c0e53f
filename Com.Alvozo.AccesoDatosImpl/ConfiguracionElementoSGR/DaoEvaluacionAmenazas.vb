' Reads and edits a company's protection and residual-risk descriptions for its evaluation method.
' The query methods get their database from LocalizadorAccesoDatos, run parameterized SQL into an
' untyped DataSet, and merge the first result table into TblProtExistenteRiesgoResidual of a new
' DsProteccionRiesgo. The two update methods instead take the IDataBase from the caller, so
' several writes can share one connection or transaction. They only rewrite the shared
' DescripcionModificada texts; protection rows and their links are never inserted or deleted here.
' ObtenerIdProteccionPorValorProteccion maps a protection value back to the company's link id.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data

Namespace ConfiguracionElementoSGR
    Public Class DaoEvaluacionAmenazas
        Implements IDaoEvaluacionAmenazas

        ''' <summary>
        ''' Returns at most five rows, sorted by protection id and then by value. For a company with
        ''' seven matching rows, only the first five in that order come back. Each row carries both
        ''' the protection text and the residual-risk text, and the colour of the linked risk level.
        ''' The Empresa join keeps only protections whose idMetodo matches the company's current
        ''' method, so changing the method changes the rows returned. All joins are inner joins, so
        ''' a row whose description or level is missing is dropped silently.
        ''' </summary>
        Public Function ConsultarParametrosPeyRr(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo Implements IDaoEvaluacionAmenazas.ConsultarParametrosPeyRr
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT TOP 5 protExistenteRiesgoResidualEmpresa.idProteccionEmpresa, " & _
                                "protExistenteRiesgoResidual.idProteccion, protExistenteRiesgoResidual.valorProteccion, " & _
                                "dmProteccion.texto AS descripcionPE, dmRiesgo.texto AS descripcionRR, " & _
                                "protExistenteRiesgoResidualEmpresa.idDescripcionPE, " & _
                                "protExistenteRiesgoResidualEmpresa.idDescripcionRR, NivelRiesgo.colorNivel " & _
                                "FROM protExistenteRiesgoResidual INNER JOIN protExistenteRiesgoResidualEmpresa " & _
                                    "ON protExistenteRiesgoResidual.idProteccion = protExistenteRiesgoResidualEmpresa.idProteccion " & _
                                "INNER JOIN NivelRiesgo ON NivelRiesgo.idNivel = protExistenteRiesgoResidual.idNivel " & _
                                "INNER JOIN DescripcionModificada dmProteccion ON " & _
                                "dmProteccion.idDescripcion = ProtExistenteRiesgoResidualEmpresa.idDescripcionPE " & _
                                "INNER JOIN DescripcionModificada dmRiesgo ON " & _
                                "dmRiesgo.idDescripcion = ProtExistenteRiesgoResidualEmpresa.idDescripcionRR " & _
                                "INNER JOIN Empresa ON Empresa.idEmpresa = protExistenteRiesgoResidualEmpresa.idEmpresa " & _
                                "WHERE protExistenteRiesgoResidualEmpresa.idEmpresa = @idEmpresa " & _
                                    "AND Empresa.idMetodo = protExistenteRiesgoResidual.idMetodo " & _
                                    "ORDER BY protExistenteRiesgoResidualEmpresa.idProteccion, " & _
                                    "protExistenteRiesgoResidual.valorProteccion "

            Dim ds As New DsProteccionRiesgo
            ' The query result lands in an untyped DataSet first; the merge on the next steps
            ' copies it into the typed table, matching columns by name.
            Dim dsTemp As New DataSet

            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)

            db.ExecuteQuery(dsTemp, sql, System.Data.CommandType.Text, params)
            ' The database fills only table 0, so that is the only table merged.
            ds.TblProtExistenteRiesgoResidual.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Looks up the company's protection links whose protection-text description equals
        ''' descripcion exactly; unlike the LIKE search in DaoFactorI, no wildcards are added. The
        ''' MetodoEvaluacion join limits matches to the company's current method. Only the
        ''' link-table columns are selected, so descripcionPE and descripcionRR stay empty in the
        ''' returned rows.
        ''' </summary>
        Public Function ConsultarProteccionExistentePordescripcionProteccionAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo Implements IDaoEvaluacionAmenazas.ConsultarProteccionExistentePordescripcionProteccionAndidEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT protExistenteRiesgoResidualEmpresa.* FROM protExistenteRiesgoResidual INNER JOIN protExistenteRiesgoResidualEmpresa ON protExistenteRiesgoResidual.idProteccion = protExistenteRiesgoResidualEmpresa.idProteccion" & _
                                " INNER JOIN DescripcionModificada dmProteccion ON dmProteccion.idDescripcion = ProtExistenteRiesgoResidualEmpresa.idDescripcionPE" & _
                                " INNER JOIN Empresa ON Empresa.idEmpresa = protExistenteRiesgoResidualEmpresa.idEmpresa INNER JOIN MetodoEvaluacion ON Empresa.idMetodo = MetodoEvaluacion.idMetodo " & _
                                "AND MetodoEvaluacion.idMetodo = protExistenteRiesgoResidual.idMetodo" & _
                    " WHERE protExistenteRiesgoResidualEmpresa.idEmpresa = @idEmpresa AND dmProteccion.texto = @descripcion"


            Dim ds As New DsProteccionRiesgo
            Dim dsTemp As New DataSet

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@descripcion", descripcion)
            db.ExecuteQuery(dsTemp, sql, System.Data.CommandType.Text, params)
            ds.TblProtExistenteRiesgoResidual.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Mirrors the protection lookup, but matches descripcion against the residual-risk
        ''' description (idDescripcionRR) instead of the protection one. An empty table means no
        ''' text matched for this company and method.
        ''' </summary>
        Public Function ConsultarRiesgoResidualPordescripcionRiesgoAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo Implements IDaoEvaluacionAmenazas.ConsultarRiesgoResidualPordescripcionRiesgoAndidEmpresa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT protExistenteRiesgoResidualEmpresa.* FROM protExistenteRiesgoResidual INNER JOIN protExistenteRiesgoResidualEmpresa ON protExistenteRiesgoResidual.idProteccion = protExistenteRiesgoResidualEmpresa.idProteccion" & _
                                " INNER JOIN DescripcionModificada dmRiesgo ON dmRiesgo.idDescripcion = ProtExistenteRiesgoResidualEmpresa.idDescripcionRR" & _
                                " INNER JOIN Empresa ON Empresa.idEmpresa = protExistenteRiesgoResidualEmpresa.idEmpresa INNER JOIN MetodoEvaluacion ON Empresa.idMetodo = MetodoEvaluacion.idMetodo" & _
                                " AND MetodoEvaluacion.idMetodo = protExistenteRiesgoResidual.idMetodo" & _
                    " WHERE protExistenteRiesgoResidualEmpresa.idEmpresa = @idEmpresa AND dmRiesgo.texto = @descripcion"


            Dim ds As New DsProteccionRiesgo
            Dim dsTemp As New DataSet

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@descripcion", descripcion)
            db.ExecuteQuery(dsTemp, sql, System.Data.CommandType.Text, params)
            ds.TblProtExistenteRiesgoResidual.Merge(dsTemp.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Writes the row's descripcionPE into the DescripcionModificada record the row points to.
        ''' Any other link that shares the same idDescripcion sees the new text too. The caller owns
        ''' db and any transaction around it. The row is returned unchanged as an Object.
        ''' </summary>
        Function ActualizarProteccionExistente(ByVal fila As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow, _
                                               ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements IDaoEvaluacionAmenazas.ActualizarProteccionExistente
            Dim sqlUp As String
            Dim params(1) As CmdParameter

            sqlUp = "UPDATE DescripcionModificada SET texto = @txtProteccionExistente WHERE idDescripcion = @idDescripcionPE"

            ' Both fields must be set on the row, because the typed-row accessors are read here
            ' with no null check.
            params(0) = New CmdParameter("@idDescripcionPE", fila.idDescripcionPE)
            params(1) = New CmdParameter("@txtProteccionExistente", fila.descripcionPE)

            db.ExecuteCommand(sqlUp, CommandType.Text, params)

            Return fila
        End Function

        ''' <summary>
        ''' Same pattern as ActualizarProteccionExistente, but writes descripcionRR through
        ''' idDescripcionRR, so each description text can be edited on its own.
        ''' </summary>
        Function ActualizarRiesgoResidual(ByVal fila As Com.Alvozo.LogicaNegocio.DsProteccionRiesgo.TblProtExistenteRiesgoResidualRow, _
                                               ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements IDaoEvaluacionAmenazas.ActualizarRiesgoResidual
            Dim sqlUp As String
            Dim params(1) As CmdParameter

            sqlUp = "UPDATE DescripcionModificada SET texto = @txtRiesgoResidual WHERE idDescripcion = @idDescripcionRR"

            params(0) = New CmdParameter("@idDescripcionRR", fila.idDescripcionRR)
            params(1) = New CmdParameter("@txtRiesgoResidual", fila.descripcionRR)

            db.ExecuteCommand(sqlUp, CommandType.Text, params)

            Return fila
        End Function

        ''' <summary>
        ''' Joins the company link table to the protection catalogue by idProteccion and filters on
        ''' the catalogue's valorProteccion. The scalar is converted with CInt and returned as the
        ''' company's idProteccionEmpresa. Unlike the other queries, this one does not filter by the
        ''' company's evaluation method.
        ''' </summary>
        Public Function ObtenerIdProteccionPorValorProteccion(ByVal valorProteccion As Integer, ByVal idEmpresa As Integer) As Integer Implements IDaoEvaluacionAmenazas.ObtenerIdProteccionPorValorProteccion
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT pe.idProteccionEmpresa " & _
                                "FROM ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p " & _
                                "WHERE p.valorProteccion = @valorProteccion " & _
                                "AND p.idProteccion = pe.idProteccion AND pe.idEmpresa = @idEmpresa "

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@valorProteccion", valorProteccion)
            params(1) = New CmdParameter("@idEmpresa", idEmpresa)

            Dim idProteccionEmpresa As Integer = CInt(db.ExecuteScalar(sql, CommandType.Text, params))

            Return idProteccionEmpresa
        End Function
    End Class
End Namespace
