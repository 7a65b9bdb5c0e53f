Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    ''' <summary>
    ''' The status name is not stored in EstadoRecomendacion. It lives in DescripcionModificada and
    ''' is reached through idDescripcion, so every lookup and rename joins on that column.
    ''' </summary>
    Public Class DaoEstadoRecomendacion : Implements IDaoEstadoRecomendacion

        Public Function ConsultarEstadoRecomendacionPorIdEmpresa(ByVal idEmpresa As Integer) As DsEstadoRecomendacion Implements IDaoEstadoRecomendacion.ConsultarEstadoRecomendacionPorIdEmpresa
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The alias EstadoRecomendacion puts the text into the typed column of that name.
            ' Without it, Merge would add a separate texto column and leave EstadoRecomendacion
            ' null.
            Dim sql As String = "SELECT er.idEstadoAccion, er.idDescripcion, d.texto AS EstadoRecomendacion " & _
            "FROM EstadoRecomendacion er, DescripcionModificada d " & _
            "WHERE er.idEmpresa = @idEmpresa AND er.idDescripcion = d.idDescripcion"

            Dim datosDestino As New DsEstadoRecomendacion
            Dim dt As New DataSet()

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEstadoRecomendacion.Merge(dt.Tables(0))
            Return datosDestino
        End Function

        Public Function ConsultarEstadoRecomendacionPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsEstadoRecomendacion Implements IDaoEstadoRecomendacion.ConsultarEstadoRecomendacionPorIdEmpresaAndDescripcion
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Here texto keeps its own name, so after Merge the text is in a texto column and not
            ' in EstadoRecomendacion. The match is exact equality, and case sensitivity follows
            ' the database collation.
            Dim sql As String = "SELECT er.idEstadoAccion, d.texto " & _
            "FROM EstadoRecomendacion er, DescripcionModificada d " & _
            "WHERE er.idEmpresa = @idEmpresa AND er.idDescripcion = d.idDescripcion AND d.texto = @EstadoRecomendacion"

            Dim datosDestino As New DsEstadoRecomendacion
            Dim dt As New DataSet()

            Dim parms(1) As CmdParameter
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parms(1) = New CmdParameter("@EstadoRecomendacion", descripcion)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEstadoRecomendacion.Merge(dt.Tables(0))
            Return datosDestino
        End Function

        ''' <summary>
        ''' Only DescripcionModificada.texto changes, and the EstadoRecomendacion row itself is left
        ''' as it is. Every row pointing at the same idDescripcion shows the new text. A null
        ''' EstadoRecomendacion in the row raises an exception before any SQL is sent. The row
        ''' passed in is returned unchanged.
        ''' </summary>
        Public Function ActualizarEstadoRecomendacion(ByVal fila As DsEstadoRecomendacion.TblEstadoRecomendacionRow, ByVal db As IDataBase) As Object Implements IDaoEstadoRecomendacion.ActualizarEstadoRecomendacion
            Dim sql As String = _
              "UPDATE DescripcionModificada SET" & _
                   " texto = @texto" & _
                  " WHERE idDescripcion = @idDescripcion"

            Dim parms() As CmdParameter = {New CmdParameter("@idDescripcion", fila.idDescripcion), _
                  New CmdParameter("@texto", fila.EstadoRecomendacion)}

            db.ExecuteCommand(sql, CommandType.Text, parms)
            Return fila
        End Function

        Public Function ConsultarEstadoRecomedacionPorIdEstadoAccion(ByVal idEstadoAccion As Integer) As Com.Alvozo.LogicaNegocio.DsEstadoRecomendacion Implements IDaoEstadoRecomendacion.ConsultarEstadoRecomedacionPorIdEstadoAccion
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' This is the only lookup here that also returns idEmpresa and valorRecomendacion.
            Dim sql As String = "SELECT er.idEstadoAccion, er.idDescripcion, dm.texto as EstadoRecomendacion,er.idEmpresa, er.valorRecomendacion " & _
            "FROM EstadoRecomendacion er, DescripcionModificada dm " & _
            "WHERE(er.idEstadoAccion = @idEstadoAccion) AND  er.idDescripcion = dm.idDescripcion"

            Dim datosDestino As New DsEstadoRecomendacion
            Dim dt As New DataSet()

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idEstadoAccion", idEstadoAccion)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEstadoRecomendacion.Merge(dt.Tables(0))
            Return datosDestino
        End Function

        Public Function ConsultarIdentificadorEstadoRecomendacionPorIdEmpresaAndValorRecomendacion(ByVal idEmpresa As Integer, ByVal valorRecomendacion As Integer) As Com.Alvozo.LogicaNegocio.DsEstadoRecomendacion Implements IDaoEstadoRecomendacion.ConsultarIdentificadorEstadoRecomendacionPorIdEmpresaAndValorRecomendacion
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' There is no join to DescripcionModificada, so EstadoRecomendacion stays null and
            ' only the identifiers and stored values are filled. More than one status of a company
            ' can share a valorRecomendacion, and all of them are returned.
            Dim sql As String = "SELECT * FROM EstadoRecomendacion WHERE idEmpresa = @idEmpresa AND  valorRecomendacion = @valorRecomendacion"

            Dim datosDestino As New DsEstadoRecomendacion
            Dim dt As New DataSet()

            Dim parms(1) As CmdParameter
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parms(1) = New CmdParameter("@valorRecomendacion", valorRecomendacion)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEstadoRecomendacion.Merge(dt.Tables(0))
            Return datosDestino
        End Function
    End Class

End Namespace
