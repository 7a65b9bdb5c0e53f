' Reads and writes the EstudioAmenazaAlternativa link table, which ties a threat study to
' treatment alternatives, and the AccionTratamiento rows that reference such a link. Each query
' fills a plain DataSet and merges its first table into the typed DsEstudioAmenazaAlternativa
' table before returning it. Methods that take an IDataBase argument run their SQL on the caller's
' database object, so several calls can share it. ConsultarAlternativasTratamientoPorAmenaza and
' ContarIdEstudioAmenazaEnEstudioAmenazaAlternativa get their own database object from
' LocalizadorAccesoDatos instead.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data

Namespace SistemaGestionRiesgos
    Public Class DaoEstudioAmenazaAlternativa
        Implements IDaoEstudioAmenazaAlternativa

        ''' <summary>
        ''' Returns the link rows for one threat study, each with the alternative's text from
        ''' DescripcionModificada in an extra column named alternativa. The WHERE joins are inner
        ''' joins, so a link whose alternative has no description row is left out. A study with no
        ''' links gives an empty table, not Nothing.
        ''' </summary>
        Public Function ConsultarAlternativasTratamientoPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaAlternativa Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaAlternativa.ConsultarAlternativasTratamientoPorAmenaza

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Dim sql As String = "SELECT eaa.*, dm.texto as alternativa FROM EstudioAmenazaAlternativa eaa, EstudioAmenaza ea, AlternativaTratamiento at, DescripcionModificada dm WHERE ea.idEstudioAmenaza = @idEstudioAmenaza AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND at.idDescripcion = dm.idDescripcion AND eaa.idAlternativa = at.idAlternativa"
            Dim dsEstudioAmenazaAlternativa = New DsEstudioAmenazaAlternativa()
            Dim ds = New DataSet()
            Dim params(0) As CmdParameter

            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            ' DataTable.Merge adds any source column that the typed table lacks, such as
            ' alternativa, so the returned table can carry more columns than its schema defines.
            dsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.Merge(ds.Tables(0))

            Return dsEstudioAmenazaAlternativa

        End Function

        ''' <summary>
        ''' Returns the typed dataset even when the link does not exist, in which case its table has
        ''' zero rows. Callers test the row count. The declared type is Object, so callers must cast
        ''' the result.
        ''' </summary>
        Public Function ConsultarExistenciaRelacionEstudioAmenazaAlternativa(ByVal idEstudioAmenaza As Integer, ByVal idAlternativa As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) _
                    As Object Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaAlternativa.ConsultarExistenciaRelacionEstudioAmenazaAlternativa


            Dim sql As String = "SELECT * FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza = @idEstudioAmenaza AND idAlternativa = @idAlternativa"
            Dim dsEstudioAmenazaAlternativa = New DsEstudioAmenazaAlternativa()
            Dim ds = New DataSet()
            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            params(1) = New CmdParameter("@idAlternativa", idAlternativa)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            dsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.Merge(ds.Tables(0))

            Return dsEstudioAmenazaAlternativa

        End Function

        ''' <summary>
        ''' Inserts one link and returns its new identity from SCOPE_IDENTITY in the same batch. The
        ''' id is also written back onto the row passed in.
        ''' </summary>
        Public Function InsertarEstudioAmenazaAlternativa(ByVal amenaza As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow, _
                                                          ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaAlternativa.InsertarEstudioAmenazaAlternativa

            Dim sql As String
            Dim params(1) As CmdParameter
            Dim idEstudioAmenazaAlternativa As Integer

            'Guardar relacion
            sql = "INSERT INTO EstudioAmenazaAlternativa" & _
                    " (idAlternativa, idEstudioAmenaza) " & _
                    " VALUES (@idAlternativa, @idEstudioAmenaza)" & _
                    " SELECT SCOPE_IDENTITY(); "



            ' A zero id is sent as NULL rather than 0. For example, idAlternativa 0 and
            ' idEstudioAmenaza 7 insert (NULL, 7).
            If (amenaza.idAlternativa = 0) Then
                params(0) = New CmdParameter("@idAlternativa", DBNull.Value)
            Else
                params(0) = New CmdParameter("@idAlternativa", amenaza.idAlternativa)
            End If

            If (amenaza.idEstudioAmenaza = 0) Then
                params(1) = New CmdParameter("@idEstudioAmenaza", DBNull.Value)
            Else
                params(1) = New CmdParameter("@idEstudioAmenaza", amenaza.idEstudioAmenaza)
            End If


            ' SCOPE_IDENTITY yields a numeric value, so CInt converts it to the Integer key.
            idEstudioAmenazaAlternativa = CInt(db.ExecuteScalar(sql, CommandType.Text, params))

            ' Storing the key on the caller's row lets that row be used later where the link's own
            ' id is needed, as in the AccionTratamiento queries.
            amenaza.idEstudioAmenazaAlternativa = idEstudioAmenazaAlternativa

            Return idEstudioAmenazaAlternativa
        End Function

        ''' <summary>
        ''' Deletes by the study and alternative pair, not by the link's own id, so every row with
        ''' that pair is removed. Unlike the insert, zero ids are sent here as 0, not NULL.
        ''' </summary>
        Public Sub EliminarRelacionEstudioAmenazaAlternativa(ByVal amenaza As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativaRow, _
                                                      ByVal db As Com.Alvozo.AccesoDatos.IDataBase) Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaAlternativa.EliminarRelacionEstudioAmenazaAlternativa
            Dim sql As String
            Dim params(1) As CmdParameter

            'Eliminar relacion
            sql = "DELETE FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza = @idEstudioAmenaza AND idAlternativa = @idAlternativa"

            params(0) = New CmdParameter("@idEstudioAmenaza", amenaza.idEstudioAmenaza)
            params(1) = New CmdParameter("@idAlternativa", amenaza.idAlternativa)

            db.ExecuteCommand(sql, CommandType.Text, params)
        End Sub

        ''' <summary>
        ''' Counts how many alternatives are linked to the study. The result is 0 when there are
        ''' none.
        ''' </summary>
        Public Function ContarIdEstudioAmenazaEnEstudioAmenazaAlternativa(ByVal idEstudioAmenaza As Integer) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaAlternativa.ContarIdEstudioAmenazaEnEstudioAmenazaAlternativa
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim params(0) As CmdParameter
            'consultar
            sql = "SELECT COUNT(*) FROM EstudioAmenazaAlternativa WHERE idEstudioAmenaza = @idEstudioAmenaza "

            params(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            Return CInt(db.ExecuteScalar(sql, CommandType.Text, params))
        End Function

        ''' <summary>
        ''' Reads the AccionTratamiento rows that point at one link, loaded into the link dataset's
        ''' table. A non-empty result means actions still reference that link.
        ''' </summary>
        Public Function ConsultarAlternativaTratamientoEnAccionTratamiento(ByVal idEstudioAmenazaAlternativa As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) _
            As DsEstudioAmenazaAlternativa Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaAlternativa.ConsultarAlternativaTratamientoEnAccionTratamiento
            Dim sql As String
            Dim params(0) As CmdParameter
            'consultar
            sql = "SELECT * FROM AccionTratamiento WHERE idEstudioAmenazaAlternativa = @idEstudioAmenazaAlternativa "
            Dim dsEstudioAmenazaAlternativa = New DsEstudioAmenazaAlternativa()


            Dim ds = New DataSet()


            params(0) = New CmdParameter("@idEstudioAmenazaAlternativa", idEstudioAmenazaAlternativa)

            db.ExecuteQuery(ds, sql, CommandType.Text, params)
            ' The AccionTratamiento columns that are not in the typed schema are added by Merge.
            dsEstudioAmenazaAlternativa.TblEstudioAmenazaAlternativa.Merge(ds.Tables(0))

            Return dsEstudioAmenazaAlternativa
        End Function

        ''' <summary>
        ''' Detaches one action from its link by clearing its idEstudioAmenazaAlternativa, and
        ''' returns the value ExecuteNonQuery reports. The WHERE clause filters on
        ''' idAccionTratamiento alone.
        ''' </summary>
        Public Function ActualizarEliminacionDeAlternativaTratamientoEnAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal idEstudioAmenazaAlternativa As Integer, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Integer Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaAlternativa.ActualizarEliminacionDeAlternativaTratamientoEnAccionTratamiento
            Dim sql As String
            Dim params(1) As CmdParameter
            Dim val As Integer

            sql = "UPDATE AccionTratamiento SET idEstudioAmenazaAlternativa = @idEstudioAmenazaAlternativa WHERE idAccionTratamiento = @idAccionTratamiento"

            ' DBNull.Value writes NULL into the column, which removes the action's reference to
            ' the link.
            params(0) = New CmdParameter("@idEstudioAmenazaAlternativa", DBNull.Value)
            params(1) = New CmdParameter("@idAccionTratamiento", idAccionTratamiento)

            val = db.ExecuteNonQuery(sql, CommandType.Text, params)

            Return val
        End Function
    End Class
End Namespace
