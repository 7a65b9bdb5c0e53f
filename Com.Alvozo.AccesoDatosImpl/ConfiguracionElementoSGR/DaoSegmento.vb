' Reads and writes rows of the Segmento table one segment at a time, passing data through the
' typed DsSegmento dataset. GuardarSegmento looks only at the first row of TblSegmento and sends
' it to the private insert or update method; both return the segment id. The save and delete
' methods take an IDataBase from the caller, so several writes can go through one database object.
' The query methods get their own from LocalizadorAccesoDatos, fill a plain DataSet and merge its
' first table into TblSegmento.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Namespace ConfiguracionElementoSGR
    Public Class DaoSegmento
        Implements IDaoSegmento

        ''' <summary>
        ''' Chooses insert or update from the id in row 0, so the table must hold at least one row
        ''' or Item(0) throws. A null id, or one of 0 or less, means a new segment: for example
        ''' idSegmento = -1 goes to InsertarSegmento. Any positive id, say 12, goes to
        ''' ActualizarSegmento and comes back unchanged.
        ''' </summary>
        Public Function GuardarSegmento(ByVal segmento As DsSegmento, ByVal db As IDataBase) As Integer Implements IDaoSegmento.GuardarSegmento
            If Not segmento.TblSegmento.Item(0).IsidSegmentoNull Then
                If segmento.TblSegmento.Item(0).idSegmento > 0 Then
                    Return ActualizarSegmento(segmento, db)
                Else
                    Return InsertarSegmento(segmento, db)
                End If
            Else
                Return InsertarSegmento(segmento, db)
            End If
        End Function
        Private Function InsertarSegmento(ByVal segmento As DsSegmento, ByVal db As IDataBase) As Integer
            ' The INSERT and the SELECT run as one batch, so ExecuteScalar returns SCOPE_IDENTITY.
            ' That is the identity generated by this insert in the current scope, not one created
            ' by triggers or other sessions.
            Dim sql As String = "INSERT INTO Segmento (" & _
                                             "	idAgente," & _
                                           "	nombreSegmento," & _
                                           "	descripcionSegmento) " & _
                                "VALUES(" & _
                                           "	@idAgente," & _
                                           "	@nombreSegmento," & _
                                           "	@descripcionSegmento); " & _
                                           "SELECT SCOPE_IDENTITY(); "

            Dim parameters(2) As CmdParameter
            parameters(0) = New CmdParameter("@idAgente", segmento.TblSegmento(0).idAgente)
            parameters(1) = New CmdParameter("@nombreSegmento", segmento.TblSegmento(0).nombreSegmento)
            parameters(2) = New CmdParameter("@descripcionSegmento", segmento.TblSegmento(0).descripcionSegmento)

            Dim id As Integer = CType(db.ExecuteScalar(sql, CommandType.Text, parameters), Integer)
            ' Writing the new id back into the row means that saving the same dataset again
            ' updates this record instead of inserting a second one.
            segmento.TblSegmento(0).idSegmento = id
            Return id
        End Function
        ''' <summary>
        ''' Overwrites agent, name and description on the row matching idSegmento. The affected row
        ''' count is not read, so an id that matches nothing still returns that id.
        ''' </summary>
        Private Function ActualizarSegmento(ByVal segmento As DsSegmento, ByVal db As IDataBase) As Integer
            Dim sql As String = "UPDATE Segmento " & _
                                           "SET idAgente = @idAgente, " & _
                                           "nombreSegmento = @nombreSegmento, " & _
                                           "descripcionSegmento = @descripcionSegmento " & _
                                           "WHERE idSegmento = @idSegmento"

            Dim paramters(3) As CmdParameter
            paramters(0) = New CmdParameter("@idSegmento", segmento.TblSegmento(0).idSegmento)
            paramters(1) = New CmdParameter("@idAgente", segmento.TblSegmento(0).idAgente)
            paramters(2) = New CmdParameter("@nombreSegmento", segmento.TblSegmento(0).nombreSegmento)
            paramters(3) = New CmdParameter("@descripcionSegmento", segmento.TblSegmento(0).descripcionSegmento)

            db.ExecuteCommand(sql, CommandType.Text, paramters)
            Return segmento.TblSegmento.Item(0).idSegmento
        End Function
        ''' <summary>
        ''' An unknown id gives an empty TblSegmento rather than Nothing.
        ''' </summary>
        Public Function ConsultarSegmentoPoridSegmento(ByVal idSegmento As Integer) As DsSegmento Implements IDaoSegmento.ConsultarSegmentoPoridSegmento
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT * FROM Segmento WHERE idSegmento = @idSegmento "
            Dim ds As New DsSegmento
            Dim dsAu As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idSegmento", idSegmento)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ' Merge places values by column name, so the untyped result lands in the matching
            ' columns of the typed table.
            ds.TblSegmento.Merge(dsAu.Tables(0))
            Return ds
        End Function
        Public Function ConsultarSegmentoPoridAgente(ByVal idAgente As Integer) As DsSegmento Implements IDaoSegmento.ConsultarSegmentoPoridAgente
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The comma joins behave as inner joins, so a segment whose agent row is missing, or
            ' whose agent's company row is missing, is left out of the result.
            Dim sql As String = "SELECT s.*,e.nombreEmpresa,ag.nombreAgente, ag.interno FROM Segmento s, AgenteGenerador ag, Empresa e WHERE s.idAgente = @idAgente AND ag.idAgente = s.idAgente AND e.idEmpresa = ag.idEmpresa"
            Dim ds As New DsSegmento
            Dim dsAu As New DataSet
            Dim parameters(0) As CmdParameter
            parameters(0) = New CmdParameter("@idAgente", idAgente)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ' Merge carries the joined nombreEmpresa, nombreAgente and interno columns into
            ' TblSegmento. Under the default schema action, any of them the typed table does not
            ' declare are added to it.
            ds.TblSegmento.Merge(dsAu.Tables(0))
            Return ds
        End Function
        Public Function ConsultarSegmentoPoridAgenteAndnombreSegmento(ByVal idAgente As Integer, ByVal nombreSegmento As String) As DsSegmento Implements IDaoSegmento.ConsultarSegmentoPoridAgenteAndnombreSegmento
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The name is matched with plain equality, so this finds a segment with exactly that
            ' name under the same agent.
            Dim sql As String = "SELECT * FROM Segmento WHERE idAgente = @idAgente  AND nombreSegmento = @nombreSegmento"
            Dim ds As New DsSegmento
            Dim dsAu As New DataSet
            Dim parameters(1) As CmdParameter
            parameters(0) = New CmdParameter("@idAgente", idAgente)
            parameters(1) = New CmdParameter("@nombreSegmento", nombreSegmento)
            db.ExecuteQuery(dsAu, sql, CommandType.Text, parameters)
            ds.TblSegmento.Merge(dsAu.Tables(0))
            Return ds
        End Function
        ''' <summary>
        ''' Deletes by id using the caller's database object; the number of affected rows is not
        ''' read.
        ''' </summary>
        Public Sub EliminarSegmento(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoSegmento.EliminarSegmento
            Dim sql As String = "DELETE FROM Segmento WHERE idSegmento = @idSegmento"
            Dim paramters(0) As CmdParameter
            paramters(0) = New CmdParameter("@idSegmento", id)
            db.ExecuteCommand(sql, CommandType.Text, paramters)
        End Sub
    End Class
End Namespace
