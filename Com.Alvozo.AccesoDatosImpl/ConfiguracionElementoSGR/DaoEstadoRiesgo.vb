Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    ''' <summary>
    ''' Risk statuses follow the same layout as recommendation statuses: the name is kept in
    ''' DescripcionModificada and reached through idDescripcion.
    ''' </summary>
    Public Class DaoEstadoRiesgo : Implements IDaoEstadoRiesgo

        Public Function ConsultarEstadoRiesgoPorIdEmpresa(ByVal idEmpresa As Integer) As DsEstadoRiesgo Implements IDaoEstadoRiesgo.ConsultarEstadoRiesgoPorIdEmpresa
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The alias EstadoRiesgo puts the text into the typed column of that name. Without it,
            ' Merge would add a separate texto column.
            Dim sql As String = "SELECT er.idEstadoRiesgo, er.idDescripcion, d.texto As EstadoRiesgo " & _
            "FROM EstadoRiesgo er, DescripcionModificada d " & _
            "WHERE er.idEmpresa = @idEmpresa AND er.idDescripcion = d.idDescripcion"

            Dim datosDestino As New DsEstadoRiesgo
            Dim dt As New DataSet()

            Dim parms(0) As CmdParameter
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEstadoRiesgo.Merge(dt.Tables(0))
            Return datosDestino
        End Function

        Public Function ConsultarEstadoRiesgoPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsEstadoRiesgo Implements IDaoEstadoRiesgo.ConsultarEstadoRiesgoPorIdEmpresaAndDescripcion
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Here texto keeps its own name, so the text lands in a texto column and not in
            ' EstadoRiesgo. The match is exact equality under the database collation.
            Dim sql As String = "SELECT er.idEstadoRiesgo, d.texto " & _
            "FROM EstadoRiesgo er, DescripcionModificada d " & _
            "WHERE er.idEmpresa = @idEmpresa AND er.idDescripcion = d.idDescripcion AND d.texto = @EstadoRiesgo"

            Dim datosDestino As New DsEstadoRiesgo
            Dim dt As New DataSet()

            Dim parms(1) As CmdParameter
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parms(1) = New CmdParameter("@EstadoRiesgo", descripcion)

            bd.ExecuteQuery(dt, sql, CommandType.Text, parms)
            'Importante el uso de datoDestino.Tables(0), para especificar la tabla actualizada
            'En caso de un dataset con más de una tabla se podría usar el nombre. 
            'En todo caso mejor usar siempre el índice.
            datosDestino.TblEstadoRiesgo.Merge(dt.Tables(0))
            Return datosDestino
        End Function

        ''' <summary>
        ''' Only the shared text in DescripcionModificada changes, so every row using this
        ''' idDescripcion shows the new name. A null EstadoRiesgo raises an exception before the
        ''' update runs. The row passed in is returned as is.
        ''' </summary>
        Public Function ActualizarEstadoRiesgo(ByVal fila As DsEstadoRiesgo.TblEstadoRiesgoRow, ByVal db As Com.Alvozo.AccesoDatos.IDataBase) As Object Implements IDaoEstadoRiesgo.ActualizarEstadoRiesgo
            Dim sql As String = _
              "UPDATE DescripcionModificada SET" & _
                   " texto = @texto" & _
                  " WHERE idDescripcion = @idDescripcion"

            Dim parms() As CmdParameter = {New CmdParameter("@idDescripcion", fila.idDescripcion), _
                  New CmdParameter("@texto", fila.EstadoRiesgo)}

            db.ExecuteCommand(sql, CommandType.Text, parms)
            Return fila
        End Function
    End Class
End Namespace
