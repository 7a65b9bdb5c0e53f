' Reads and writes EscenarioObjetivo rows, which pair a scenario id with an objective id under
' their own identity key. GuardarEscenarioObjetivo looks at the key in the dataset's first row and
' routes it to an insert or an update, and both return that key. The write methods use the
' IDataBase the caller passes in, while the query and count methods fetch their own from
' LocalizadorAccesoDatos. Each query fills an untyped DataSet and then merges its first table into
' the typed TblEscenarioObjetivo, so callers always receive a DsEscenarioObjetivo.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionElementoSGR
    Public Class DaoEscenarioObjetivo : Implements IDaoEscenarioObjetivo


        ''' <summary>
        ''' Only row 0 of TblEscenarioObjetivo is read and any other rows are ignored, so the table
        ''' must hold at least one row or the indexer throws. A null key or a key of zero or less
        ''' goes to insert, and a positive key goes to update. For example, key 0 or -1 inserts a
        ''' new row, while key 7 updates row 7.
        ''' </summary>
        Function GuardarEscenarioObjetivo(ByVal escenarioObjetivo As DsEscenarioObjetivo, ByVal db As IDataBase) As Integer Implements IDaoEscenarioObjetivo.GuardarEscenarioObjetivo


            ' The null check comes first because reading a typed column that holds DBNull throws,
            ' so the comparison below is only safe once the value is known to be present.
            If Not escenarioObjetivo.TblEscenarioObjetivo(0).IsidEscenarioObjetivoNull Then
                If escenarioObjetivo.TblEscenarioObjetivo(0).idEscenarioObjetivo > 0 Then
                    Return ActualizarEscenarioObjetivo(escenarioObjetivo, db)
                Else
                    Return InsertarEscenarioObjetivo(escenarioObjetivo, db)
                End If
            Else
                Return InsertarEscenarioObjetivo(escenarioObjetivo, db)
            End If
            
        End Function

        Private Function InsertarEscenarioObjetivo(ByVal escenarioObjetivo As DsEscenarioObjetivo, _
                                              ByVal db As IDataBase) As Integer
            Dim res As Integer
            ' The batch runs the INSERT and then SELECT SCOPE_IDENTITY(), so the scalar result is
            ' the identity generated by this insert. The vbTab pieces only add whitespace inside
            ' the SQL text.
            Dim sql As String = _
              "INSERT INTO EscenarioObjetivo (" & _
              vbTab & "idEscenario," & _
              vbTab & "idObjetivo) " & _
              "VALUES(" & _
              vbTab & "@idEscenario," & _
              vbTab & "@idObjetivo); SELECT SCOPE_IDENTITY(); "

            Dim parms() As CmdParameter = { _
                 New CmdParameter("@idEscenario", escenarioObjetivo.TblEscenarioObjetivo(0).idEscenario), _
                 New CmdParameter("@idObjetivo", escenarioObjetivo.TblEscenarioObjetivo(0).idObjetivo)}
            ' The scalar is assigned to an Integer, so the identity value is narrowed to that
            ' type.
            res = db.ExecuteScalar(sql, CommandType.Text, parms)
            ' Writing the new key back into row 0 means a later GuardarEscenarioObjetivo call with
            ' the same dataset takes the update path instead of inserting a second row.
            escenarioObjetivo.TblEscenarioObjetivo(0).idEscenarioObjetivo = res
            Return res
        End Function

        Private Function ActualizarEscenarioObjetivo(ByVal escenarioObjetivo As DsEscenarioObjetivo, _
                                                ByVal db As IDataBase) As Integer
            ' Both foreign keys are overwritten together, so the caller must supply current values
            ' for both even if only one has changed.
            Dim sql As String = _
               "UPDATE EscenarioObjetivo SET " & _
               "idEscenario = @idEscenario," & _
               " idObjetivo = @idObjetivo" & _
               " WHERE idEscenarioObjetivo = @idEscenarioObjetivo"

            Dim parms() As CmdParameter = { _
                New CmdParameter("@idEscenarioObjetivo", escenarioObjetivo.TblEscenarioObjetivo(0).idEscenarioObjetivo), _
                New CmdParameter("@idEscenario", escenarioObjetivo.TblEscenarioObjetivo(0).idEscenario), _
                New CmdParameter("@idObjetivo", escenarioObjetivo.TblEscenarioObjetivo(0).idObjetivo)}

            ' The affected-row count is not checked. A key with no matching row changes nothing,
            ' and the key is still returned below.
            db.ExecuteCommand(sql, CommandType.Text, parms)
            ' The method returns the key already in the row, which matches the insert path's
            ' contract of returning the row's identity.
            Return escenarioObjetivo.TblEscenarioObjetivo(0).idEscenarioObjetivo

        End Function


        Function ConsultarEscenarioObjetivoPoridEscenarioObjetivo(ByVal idEscenarioObjetivo As Integer) As Com.Alvozo.LogicaNegocio.DsEscenarioObjetivo _
        Implements IDaoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEscenarioObjetivo
            ' This method gets its own IDataBase from the locator, unlike the save methods, which
            ' take one from the caller.
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT * FROM EscenarioObjetivo WHERE idEscenarioObjetivo = @idEscenarioObjetivo "

            Dim datosDestino As New DsEscenarioObjetivo
            Dim dt As New DataSet()

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idEscenarioObjetivo", idEscenarioObjetivo)

            ' When nothing matches, Tables(0) has no rows, and the returned dataset has an empty
            ' TblEscenarioObjetivo rather than Nothing.
            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEscenarioObjetivo.Merge(dt.Tables(0))
            Return datosDestino

        End Function

        Public Function ConsultarEscenarioObjetivoPoridEscenarioAndidObjetivo(ByVal idEscenario As Integer, ByVal idObjetivo As Integer) As DsEscenarioObjetivo Implements IDaoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEscenarioAndidObjetivo
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Both ids must match. A pair that does not exist yields an empty table, which lets a
            ' caller test for an existing pairing before inserting.
            Dim sql As String = "SELECT * FROM EscenarioObjetivo WHERE idEscenario = @idEscenario  AND idObjetivo = @idObjetivo "

            Dim datosDestino As New DsEscenarioObjetivo
            Dim dt As New DataSet()

            Dim parms(1) As CmdParameter
            parms(0) = New CmdParameter("@idEscenario", idEscenario)
            parms(1) = New CmdParameter("@idObjetivo", idObjetivo)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEscenarioObjetivo.Merge(dt.Tables(0))
            Return datosDestino
        End Function

        Public Function ConsultarEscenarioObjetivoPoridEscenario(ByVal idEscenario As Integer) As DsEscenarioObjetivo _
         Implements IDaoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEscenario

            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The inner join drops any EscenarioObjetivo row whose objective has no
            ' ObjetivoControl row. Only three columns come back, so typed columns such as
            ' idEscenario stay DBNull in the merged rows.
            Dim sql As String = "SELECT o.idObjetivo, o.descripcionObjetivo, eo.idEscenarioObjetivo " & _
            "FROM ObjetivoControl o,EscenarioObjetivo eo " & _
            "WHERE eo.idEscenario = @idEscenario AND eo.idObjetivo = o.idObjetivo"

            Dim datosDestino As New DsEscenarioObjetivo
            Dim dt As New DataSet()

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idEscenario", idEscenario)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEscenarioObjetivo.Merge(dt.Tables(0))
            Return datosDestino

        End Function

        Public Function ConsultarEscenarioObjetivoPoridEmpresaAndidTipoEscenario(ByVal idEmpresa As Integer, ByVal idTipoEscenario As Integer) As DsEscenarioObjetivo _
       Implements IDaoEscenarioObjetivo.ConsultarEscenarioObjetivoPoridEmpresaAndidTipoEscenario

            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The four-way join lists every objective linked to each scenario of the given company
            ' and scenario type, together with the company name and scenario texts.
            ' DataTable.Merge adds result columns that the typed table lacks by default, which is
            ' how fields like nombreEmpresa reach the caller.
            Dim sql As String = "SELECT o.idObjetivo, o.descripcionObjetivo, o.detalleObjetivo, eo.idEscenarioObjetivo, emp.nombreEmpresa, e.idEscenario, e.descripcionEscenario, e.detalleEscenario " & _
            "FROM ObjetivoControl o,EscenarioObjetivo eo, Escenario e, Empresa emp " & _
            "WHERE e.idEmpresa = @idEmpresa AND e.idTipoEscenario = @idTipoEscenario AND eo.idEscenario = e.idEscenario AND emp.idEmpresa = e.idEmpresa AND eo.idObjetivo = o.idObjetivo"

            Dim datosDestino As New DsEscenarioObjetivo
            Dim dt As New DataSet()

            Dim parms(1) As CmdParameter
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parms(1) = New CmdParameter("@idTipoEscenario", idTipoEscenario)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEscenarioObjetivo.Merge(dt.Tables(0))
            Return datosDestino

        End Function

        ''' <summary>
        ''' Deletion does not consult EscenarioObjetivoEstudio. The count method below is the one
        ''' that reports how many such rows refer to a given key.
        ''' </summary>
        Public Sub EliminarEscenarioObjetivo(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoEscenarioObjetivo.EliminarEscenarioObjetivo
            Dim sql As String = _
               "DELETE FROM EscenarioObjetivo" & _
                    " WHERE idEscenarioObjetivo = @idEscenarioObjetivo"

            Dim parms() As CmdParameter = { _
                  New CmdParameter("@idEscenarioObjetivo", id)}

            db.ExecuteCommand(sql, CommandType.Text, parms)
        End Sub

        Public Function ContarEscenarioObjetivoEnEscenarioObjetivoEstudio(ByVal id As Integer) As Integer Implements IDaoEscenarioObjetivo.ContarEscenarioObjetivoEnEscenarioObjetivoEstudio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = _
                "SELECT COUNT(*) FROM EscenarioObjetivoEstudio" & _
                " WHERE idEscenarioObjetivo = @idEscenarioObjetivo"

            Dim parms() As CmdParameter = { _
                 New CmdParameter("@idEscenarioObjetivo", id)}

            ' COUNT(*) always yields a number, so an id with no referencing rows returns 0 rather
            ' than null.
            Return db.ExecuteScalar(sql, CommandType.Text, parms)
        End Function

        Public Function ConsultarEscenarioObjetivoPorIdObjetivo(ByVal id As Integer) As DsEscenarioObjetivo Implements IDaoEscenarioObjetivo.ConsultarEscenarioObjetivoPorIdObjetivo
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Filtering on eo.idObjetivo lists every scenario link of one objective. idEscenario
            ' is not selected, so it stays DBNull in the merged rows.
            Dim sql As String = _
            "SELECT o.idObjetivo, o.descripcionObjetivo, eo.idEscenarioObjetivo " & _
            "FROM ObjetivoControl o, EscenarioObjetivo eo " & _
            "WHERE eo.idObjetivo = @idObjetivo AND eo.idObjetivo = o.idObjetivo"

            Dim datosDestino As New DsEscenarioObjetivo
            Dim dt As New DataSet()

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idObjetivo", id)

            ' As with the other queries, an objective with no links returns an empty typed table.
            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEscenarioObjetivo.Merge(dt.Tables(0))
            Return datosDestino

        End Function
    End Class
End Namespace
