' Reads and writes the links between operational events and controls kept in EventoControl, along
' with the control-compliance flag stored on EventoOperativo. Query methods resolve their own
' IDataBase through LocalizadorAccesoDatos, run a parameterized SQL text command and merge the
' first result table into TblEventoControl of a new typed DsEventoControl. Write methods
' (existence count, insert, delete, compliance update) take the IDataBase from the caller instead,
' so the caller decides which connection and any transaction these statements share. Search
' queries return idEventoControl per control, where 0 means the control is not linked to the given
' event and any other value is the id of the existing link row.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocio

Namespace RERO

    ''' <summary>
    ''' Clase que contiene la lógica de acceso a datos para la información relacionada con la relación entre eventos operativos y controles
    ''' </summary>
    Public Class DaoEventoControl : Implements IDaoEventoControl

        ''' <summary>
        ''' Permite consultar los datos de los controles que se encuentran relacionados con un evento en específico
        ''' </summary>
        ''' <returns>Retorna un objeto de tipo DsEventoControl</returns>
        Function ConsultarDatosDeControlesRelacionadosConEvento(ByVal idEventoOperativo As Integer) As Com.Alvozo.LogicaNegocio.DsEventoControl Implements IDaoEventoControl.ConsultarDatosDeControlesRelacionadosConEvento

            ' The database service is resolved inside the method, so this read does not run on any
            ' IDataBase instance a caller may be using for pending writes.
            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Inner joins keep only controls actually linked to the event, and the idEmpresa
            ' condition also drops links whose control belongs to a different company than the
            ' event. cumpleControles comes from the event row, so the same value repeats on every
            ' returned row; an event with no links yields an empty table.
            Dim query As String = "SELECT" & _
                                        " ec.idEventoControl," & _
                                        " c.idControl," & _
                                        " c.descripcionControl," & _
                                        " eo.cumpleControles" & _
                                  " FROM" & _
                                        " Control c," & _
                                        " EventoControl ec," & _
                                        " EventoOperativo eo" & _
                                  " WHERE eo.idEventoOperativo = @idEventoOperativo" & _
                                        " AND eo.idEventoOperativo = ec.idEventoOperativo" & _
                                        " AND ec.idControl = c.idControl" & _
                                        " AND eo.idEmpresa = c.idEmpresa"

            Dim DsEventoControl As New Com.Alvozo.LogicaNegocio.DsEventoControl
            Dim ds As New DataSet
            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            ' Merge maps columns by name, so the SQL column names and aliases must match
            ' TblEventoControl; with the default schema action, a column the typed table lacks is
            ' added rather than rejected.
            DsEventoControl.TblEventoControl.Merge(ds.Tables(0))

            Return DsEventoControl

        End Function

        ''' <summary>
        ''' Permite consultar la información de los controles segun la relación con amenazas asociadas a un estudio que se encuentren relacionadas con un evento operativo
        ''' </summary>
        ''' <returns>Retorna un objeto tipado de tipo Com.Alvozo.LogicaNegocio.DsEventoControl</returns>
        Function ConsultarControlesRelacionadosConAmenazaAndEvento(ByVal idAmenaza As Integer, ByVal idEstudio As Integer, ByVal idEventoOperativo As Integer) As Com.Alvozo.LogicaNegocio.DsEventoControl Implements IDaoEventoControl.ConsultarControlesRelacionadosConAmenazaAndEvento

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Controls are reached through the study-threat chain: EstudioAmenaza selects the
            ' study and threat, EstudioAmenazaControl links it to AmenazaControl rows, which must
            ' point to the same threat. The left joins keep unlinked controls: a control linked to
            ' the event through row 15 returns idEventoControl 15 and the event's cumpleControles,
            ' while an unlinked one returns 0 and a NULL cumpleControles, because EventoOperativo
            ' is joined only through the link row.
            Dim query As String = "SELECT" & _
                                        " c.idControl," & _
                                        " c.descripcionControl," & _
                                        " ISNULL(ec.idEventoControl, 0) as idEventoControl," & _
                                        " eo.cumpleControles" & _
                                  " FROM" & _
                                        " EstudioAmenazaControl eac," & _
                                        " EstudioAmenaza ea," & _
                                        " AmenazaControl ac," & _
                                        " Control c" & _
                                        " LEFT OUTER JOIN EventoControl ec" & _
                                            " ON ec.idControl = c.idControl" & _
                                            " AND ec.idEventoOperativo = @idEventoOperativo" & _
                                        " LEFT OUTER JOIN EventoOperativo eo" & _
                                            " ON ec.idEventoOperativo = eo.idEventoOperativo" & _
                                  " WHERE" & _
                                        " ea.idAmenaza = @idAmenaza" & _
                                        " AND ea.idEstudio = @idEstudio" & _
                                        " AND ea.idEstudioAmenaza = eac.idEstudioAmenaza" & _
                                        " AND eac.idAmenazaControl = ac.idAmenazaControl" & _
                                        " AND ac.idAmenaza = ea.idAmenaza" & _
                                        " AND ac.idControl = c.idControl" & _
                                   " ORDER BY c.idControl"

            Dim DsEventoControl As New Com.Alvozo.LogicaNegocio.DsEventoControl
            Dim ds As New DataSet
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idAmenaza", idAmenaza)
            param(1) = New CmdParameter("@idEstudio", idEstudio)
            param(2) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoControl.TblEventoControl.Merge(ds.Tables(0))

            Return DsEventoControl

        End Function

        ''' <summary>
        ''' Verifica si existe la relación entre un control y un evento
        ''' </summary>
        Function ConsultarExistenciaRelacionEventoControl(ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal db As IDataBase) Implements IDaoEventoControl.ConsultarExistenciaRelacionEventoControl

            ' The result is the raw count: 0 means the pair is not linked and any positive value
            ' means at least one link row exists. With no declared return type, the scalar is
            ' returned as Object, unlike the Integer results of the other existence checks.
            Dim query As String = "SELECT COUNT(*) FROM EventoControl WHERE idEventoOperativo = @idEventoOperativo AND idControl = @idControl"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idControl", idControl)

            Return db.ExecuteScalar(query, CommandType.Text, params)

        End Function

        ''' <summary>
        '''Permite gestionar la vinculación entre un control y un evento operativo
        ''' </summary>
        Function InsertarRelacionEventoControl(ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal db As IDataBase) As Object Implements IDaoEventoControl.InsertarRelacionEventoControl

            ' Both statements run as one batch; SCOPE_IDENTITY() returns the identity generated by
            ' this insert in the current scope, so identities produced by triggers or other
            ' sessions do not leak into the result.
            Dim query As String = "INSERT INTO EventoControl (	idEventoOperativo,	idControl) VALUES(	@idEventoOperativo,	@idControl); SELECT SCOPE_IDENTITY();"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idControl", idControl)

            ' SCOPE_IDENTITY() yields a numeric value, which is converted implicitly to Integer
            ' here and then returned boxed in the Object result.
            Dim idEventoControl As Integer = db.ExecuteScalar(query, CommandType.Text, params)

            Return idEventoControl

        End Function

        ''' <summary>
        ''' Permite gestionar la eliminación de la relación entre un control y un evento
        ''' </summary>
        Sub EliminarRelacionEventoControl(ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal db As IDataBase) Implements IDaoEventoControl.EliminarRelacionEventoControl

            ' Every row for the event and control pair is removed, so duplicate links disappear
            ' together; when no row matches, the command simply affects nothing.
            Dim query As String = "DELETE FROM EventoControl WHERE idEventoOperativo = @idEventoOperativo AND idControl = @idControl"

            Dim params(1) As CmdParameter

            params(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            params(1) = New CmdParameter("@idControl", idControl)

            db.ExecuteCommand(query, CommandType.Text, params)

        End Sub

        ''' <summary>
        ''' Permite capturar los controles que existe dado que se realiza una búsqueda por descripcion de control
        ''' </summary>
        Function ConsultarControlesParaReroSegunDescripcion(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer, ByVal descripcionControl As String) As Com.Alvozo.LogicaNegocio.DsEventoControl Implements IDaoEventoControl.ConsultarControlesParaReroSegunDescripcion

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Each company control appears once per matching link row, with idEventoControl 0 when
            ' it has no link to the event, so the result can serve a picker that shows which
            ' controls are already attached.
            Dim query As String = "SELECT" & _
                                        " c.idControl," & _
                                        " c.descripcionControl," & _
                                        " ISNULL(ec.idEventoControl, 0) as idEventoControl" & _
                                  " FROM" & _
                                        " Control c" & _
                                        " LEFT OUTER JOIN EventoControl ec" & _
                                            " ON ec.idControl = c.idControl" & _
                                            " AND ec.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE idEmpresa = @idEmpresa" & _
                                        " AND descripcionControl like @descripcionControl" & _
                                   " ORDER BY c.idControl"

            Dim DsEventoControl As New Com.Alvozo.LogicaNegocio.DsEventoControl
            Dim ds As New DataSet
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            param(1) = New CmdParameter("@idEmpresa", idEmpresa)
            ' The search term is wrapped in % on both sides, making it a contains match: "bomba"
            ' becomes "%bomba%" and matches "Revisar bomba". An empty or Nothing description
            ' concatenates to "%%", which matches every control of the company.
            param(2) = New CmdParameter("@descripcionControl", "%" & descripcionControl & "%")

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoControl.TblEventoControl.Merge(ds.Tables(0))

            Return DsEventoControl


        End Function

        ''' <summary>
        ''' Permite capturar los controles que existe dado que se realiza una búsqueda por el identificador de cada control
        ''' </summary>
        Function ConsultarControlesParaReroSegunIdentificador(ByVal idEventoOperativo As Integer, ByVal idControl As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsEventoControl Implements IDaoEventoControl.ConsultarControlesParaReroSegunIdentificador

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Filtering by both the control id and the company means an id that belongs to another
            ' company returns an empty table instead of that control.
            Dim query As String = "SELECT" & _
                                        " c.idControl," & _
                                        " c.descripcionControl," & _
                                        " ISNULL(ec.idEventoControl, 0) as idEventoControl" & _
                                  " FROM" & _
                                       " Control c" & _
                                        " LEFT OUTER JOIN EventoControl ec" & _
                                            " ON ec.idControl = c.idControl" & _
                                            " AND ec.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE c.idControl = @idControl" & _
                                        " AND c.idEmpresa = @idEmpresa"

            Dim DsEventoControl As New Com.Alvozo.LogicaNegocio.DsEventoControl
            Dim ds As New DataSet
            Dim param(2) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            param(1) = New CmdParameter("@idControl", idControl)
            param(2) = New CmdParameter("@idEmpresa", idEmpresa)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoControl.TblEventoControl.Merge(ds.Tables(0))

            Return DsEventoControl


        End Function

        ''' <summary>
        ''' Permite consultar la información de los controles según un amenaza en específico
        ''' </summary>
        ''' <returns>Retorna un objeto tipado de tipo Com.Alvozo.LogicaNegocio.DsEventoControl</returns>
        Function ConsultarControlesSegunRelacionConAmenaza(ByVal idEventoOperativo As Integer, ByVal idAmenaza As Integer) As Com.Alvozo.LogicaNegocio.DsEventoControl Implements IDaoEventoControl.ConsultarControlesSegunRelacionConAmenaza

            Dim DB As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Unlike ConsultarControlesRelacionadosConAmenazaAndEvento, this query filters neither
            ' by study nor by company, and it also returns idAmenazaControl, so a control appears
            ' once per AmenazaControl row of the threat. idEventoControl is 0 when the control has
            ' no link to the event.
            Dim query As String = "SELECT" & _
                                        " c.idControl," & _
                                        " c.descripcionControl," & _
                                        " ac.idAmenazaControl," & _
                                        " ISNULL(ec.idEventoControl, 0) as idEventoControl" & _
                                  " FROM" & _
                                        " AmenazaControl ac," & _
                                        " Control c" & _
                                        " LEFT OUTER JOIN EventoControl ec" & _
                                            " ON ec.idControl = c.idControl" & _
                                            " AND ec.idEventoOperativo = @idEventoOperativo" & _
                                  " WHERE ac.idAmenaza = @idAmenaza" & _
                                        " AND ac.idControl = c.idControl"

            Dim DsEventoControl As New Com.Alvozo.LogicaNegocio.DsEventoControl
            Dim ds As New DataSet
            Dim param(1) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)
            param(1) = New CmdParameter("@idAmenaza", idAmenaza)

            DB.ExecuteQuery(ds, query, CommandType.Text, param)

            DsEventoControl.TblEventoControl.Merge(ds.Tables(0))

            Return DsEventoControl

        End Function

        ''' <summary>
        ''' Permite gestionar la eliminación de los controles asociados a un evento especifíco, relación uno a muchos
        ''' </summary>
        Sub EliminarControlesRelacionadosAEvento(ByVal idEventoOperativo As Integer, ByVal db As IDataBase) Implements IDaoEventoControl.EliminarControlesRelacionadosAEvento

            ' All links of the event are cleared in one statement on the caller's IDataBase; an
            ' event without links is not an error, as zero rows are affected.
            Dim query As String = "DELETE FROM EventoControl WHERE idEventoOperativo = @idEventoOperativo "

            Dim param(0) As CmdParameter

            param(0) = New CmdParameter("@idEventoOperativo", idEventoOperativo)

            db.ExecuteCommand(query, CommandType.Text, param)

        End Sub

        ''' <summary>
        ''' Permite actualizar en el evento si el evento cumple o no con los controles
        ''' </summary>
        Sub ActulizarCumplimientoDeControlesEnEvento(ByVal controles As DsEventoControl, ByVal db As IDataBase) Implements IDaoEventoControl.ActulizarCumplimientoDeControlesEnEvento

            ' Only the first row of TblEventoControl is read, supplying both the event id and the
            ' flag; any further rows are ignored. An empty table makes the index fail before the
            ' command runs, and a null cumpleControles in that row makes the typed property
            ' accessor throw.
            Dim query As String = "UPDATE EventoOperativo SET cumpleControles = @cumpleControles WHERE idEventoOperativo = @idEventoOperativo"

            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEventoOperativo", controles.TblEventoControl(0).idEventoOperativo)
            params(1) = New CmdParameter("@cumpleControles", controles.TblEventoControl(0).cumpleControles)

            db.ExecuteCommand(query, CommandType.Text, params)
        End Sub

    End Class

End Namespace
