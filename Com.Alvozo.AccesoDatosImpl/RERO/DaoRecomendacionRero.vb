' Reads and updates the recommendation fields stored on EventoOperativo rows, using the typed
' DsEventoOperativo set. The query gets its own IDataBase from LocalizadorAccesoDatos, while both
' writes run on the IDataBase the caller passes.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
    Public Class DaoRecomendacionRero
        Implements IDaoRecomendacionRero

        ''' <summary>
        ''' Selects only idEventoOperativo, cumpleControles and Recomendaciones, so the other
        ''' columns of the merged typed row stay null; an unknown id gives an empty table.
        ''' </summary>
        Public Function ConsultarRecomendacionesPorIdEventoOperativo(ByVal idEventoOperativo As Integer) As DsEventoOperativo Implements IDaoRecomendacionRero.ConsultarRecomendacionesPorIdEventoOperativo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            Const cadenaSelect As String = "SELECT idEventoOperativo, cumpleControles, Recomendaciones FROM EventoOperativo WHERE idEventoOperativo = @idEventoOperativo"
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEventoOperativo", idEventoOperativo)
            }

            Dim recomendacion As DsEventoOperativo

            recomendacion = New DsEventoOperativo()
            Dim dataSet As New DataSet

            db.ExecuteQuery(dataSet, cadenaSelect, CommandType.Text, parametros)
            recomendacion.TblEventoOperativo.Merge(dataSet.Tables(0))

            Return recomendacion
        End Function

        ''' <summary>
        ''' Writes only Recomendaciones of the first row, leaving cumpleControles and every other
        ''' column untouched, and returns the event id as Object. The table must hold at least one
        ''' row.
        ''' </summary>
        Public Function GuardarRecomendacion(ByVal recomendacion As DsEventoOperativo, _
                                             ByVal db As IDataBase) As Object Implements IDaoRecomendacionRero.GuardarRecomendacion
            Const cadenaUpdate As String = "UPDATE EventoOperativo SET " & _
              "Recomendaciones = @Recomendaciones " & _
              "WHERE idEventoOperativo = @idEventoOperativo"

            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEventoOperativo", recomendacion.TblEventoOperativo(0).idEventoOperativo), _
                 New CmdParameter("@Recomendaciones", recomendacion.TblEventoOperativo(0).recomendaciones)
            }

            db.ExecuteCommand(cadenaUpdate, CommandType.Text, parametros)

            Return recomendacion.TblEventoOperativo(0).idEventoOperativo
        End Function

        ''' <summary>
        ''' Clears the third-party intervention and recommendation data by setting
        ''' intervencionTerceros, descripcionIntervencion, cumpleControles and Recomendaciones to
        ''' NULL; the EventoOperativo row itself is kept.
        ''' </summary>
        Public Sub EliminarIntervencionTercerosAndRecomendaciones(ByVal idEventoOperativo As Integer, ByVal db As IDataBase) Implements IDaoRecomendacionRero.EliminarIntervencionTercerosAndRecomendaciones
            Const cadenaUpdate As String = "UPDATE EventoOperativo SET " & _
                        "intervencionTerceros = @intervencionTerceros, " & _
                        "descripcionIntervencion = @descripcionIntervencion, " & _
                        "cumpleControles = @cumpleControles, " & _
                        "Recomendaciones = @Recomendaciones " & _
                        "WHERE idEventoOperativo = @idEventoOperativo"

            ' DBNull.Value is passed for each of the four columns so the database stores NULL in
            ' them.
            Dim parametros As CmdParameter() = {
                New CmdParameter("@idEventoOperativo", idEventoOperativo), _
                New CmdParameter("@intervencionTerceros", DBNull.Value), _
                 New CmdParameter("@descripcionIntervencion", DBNull.Value), _
                 New CmdParameter("@cumpleControles", DBNull.Value), _
                 New CmdParameter("@Recomendaciones", DBNull.Value)
            }

            db.ExecuteCommand(cadenaUpdate, CommandType.Text, parametros)

        End Sub
    End Class
End Namespace
