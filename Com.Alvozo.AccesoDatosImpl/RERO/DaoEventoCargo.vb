Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio

Namespace RERO

    ''' <summary>
    ''' Clase que contiene la lógica de acceso a datos para la información relacionad con la relación entre eventos operativos y cargos
    ''' </summary>
    Public Class DaoEventoCargo : Implements IDaoEventoCargo

        ''' <summary>
        ''' Verifica si existe la relación entre un cargo y un evento
        ''' </summary>
        ''' <returns>Número de relaciones existentes entre el evento y el cargo</returns>
        Function ConsultarExistenciaRelacionEventoCargo(ByVal idEventoOperativo As Integer, ByVal idCargo As Integer, ByVal db As IDataBase) As Integer Implements IDaoEventoCargo.ConsultarExistenciaRelacionEventoCargo

            ' Callers compare the result with 0. A count above 1 means the pair was linked more
            ' than once.
            Dim query As String = "SELECT COUNT(*) FROM EventoCargo WHERE idEventoOperativo = @idEventoOperativo AND idCargo = @idCargo"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idCargo", idCargo)

            Return db.ExecuteScalar(query, CommandType.Text, params)

        End Function

        ''' <summary>
        ''' Permite gestionar la asociación entre un cargo y un evento
        ''' </summary>
        Function InsertarRelacionEventoCargo(ByVal idEventoOperativo As Integer, ByVal idCargo As Integer, ByVal db As IDataBase) As Object Implements IDaoEventoCargo.InsertarRelacionEventoCargo

            ' SCOPE_IDENTITY returns the identity created by this INSERT in the same scope, not
            ' one created by a trigger elsewhere.
            Dim query As String = "INSERT INTO EventoCargo (idEventoOperativo,	idCargo) VALUES(	@idEventoOperativo,	@idCargo); SELECT SCOPE_IDENTITY();"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idCargo", idCargo)

            ' The decimal from SCOPE_IDENTITY is narrowed to Integer. Above 2,147,483,647 this
            ' raises an OverflowException.
            Dim idEventoAgente As Integer = db.ExecuteScalar(query, CommandType.Text, params)

            Return idEventoAgente


        End Function

        ''' <summary>
        ''' Permite gestionar la eliminación de la relación entre un cargo y un evento
        ''' </summary>
        Sub EliminarRelacionEventoCargo(ByVal idEventoOperativo As Integer, ByVal idCargo As Integer, ByVal db As IDataBase) Implements IDaoEventoCargo.EliminarRelacionEventoCargo

            ' Deletes every row for the pair, so duplicated links are removed together.
            Dim query As String = "DELETE FROM EventoCargo WHERE idEventoOperativo = @idEventoOperativo AND idCargo = @idCargo"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idCargo", idCargo)

            db.ExecuteCommand(query, CommandType.Text, params)

        End Sub

        ''' <summary>
        ''' Permite consultar la información de los cargos dada una empresa en específico, y a su vez permite consultar cuales son los cargos asociados a un evento
        ''' </summary>
        Function ConsultarCargosEmpresaAndRelacionConEvento(ByVal idEmpresa As Integer, ByVal idEventoOperativo As Integer) As Com.Alvozo.LogicaNegocio.DsEventoCargo Implements IDaoEventoCargo.ConsultarCargosEmpresaAndRelacionConEvento

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Lists every job position of the company. Because the event filter is in the ON
            ' clause, unlinked positions stay in the result with idEventoCargo 0. One list
            ' therefore shows both linked and available positions.
            Dim query As String = "SELECT" & _
                                        " c.idCargo," & _
                                        " c.nombreCargo," & _
                                        " ISNULL(ec.idEventoCargo,0) as idEventoCargo" & _
                                  " FROM" & _
                                        " Cargo c" & _
                                        " LEFT OUTER JOIN EventoCargo ec" & _
                                            " ON ec.idCargo = c.idCargo" & _
                                            " AND ec.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE c.idEmpresa = @idEmpresa" & _
            " ORDER BY c.idCargo"

            Dim DsEventoCargo As New Com.Alvozo.LogicaNegocio.DsEventoCargo
            Dim ds As New DataSet
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEmpresa", idEmpresa)
            param(1) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoCargo.TblEventoCargo.Merge(ds.Tables(0))

            Return DsEventoCargo

        End Function

        ''' <summary>
        ''' Permite gestionar la eliminación de los cargos asociados a un evento especifíco, relación uno a muchos
        ''' </summary>
        Sub EliminarCargosAsociadosAEvento(ByVal idEventoOperativo As Integer, ByVal db As IDataBase) Implements IDaoEventoCargo.EliminarCargosAsociadosAEvento

            ' Removes all position links of the event, with no error when there are none. It runs
            ' on the caller's db, so it shares that connection and any transaction open on it.
            Dim query As String = "DELETE FROM EventoCargo WHERE idEventoOperativo = @idEventoOperativo "

            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteCommand(query, CommandType.Text, param)

        End Sub

    End Class

End Namespace
