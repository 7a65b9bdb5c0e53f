' Reads and maintains the links between a study area and study controls stored in
' EstudioAreaControl, along with the executor and supervisor cargos assigned to each link. Each
' query method runs parameterized SQL into an untyped DataSet and merges its first table into a
' typed dataset that it returns. Methods without a db argument fetch their own IDataBase from
' LocalizadorAccesoDatos. ConsultarExistenciaRelacionAreaControl, InsertarRelacionAreaControl,
' EiminarRelacionAreaControl and ConsultarIdEstudioPorIdEstudioAreaControl instead run on the
' IDataBase the caller passes in, so a caller can group them on one database object. Cargo ids
' travel as 0 when unassigned: the queries turn NULL into 0, and
' GuardarCargoEjecutorYCargoSupervisor turns 0 back into NULL.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports Com.Alvozo.AccesoDatos

Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' Stateless implementation of IDaoEstudioAreaControl: no fields are kept between calls, and
    ''' every method builds its own SQL and parameter array.
    ''' </summary>
    Public Class DaoEstudioAreaControl
        Implements IDaoEstudioAreaControl

        ''' <summary>
        ''' Returns the area's stored links whose control belongs to class 1, with the class and the
        ''' assigned cargos of each link.
        ''' </summary>
        Public Function ConsultarControlesAutomaticosPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl Implements IDaoEstudioAreaControl.ConsultarControlesAutomaticosPorArea
            ' The database service is requested on every call, not cached in the class.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The comma-separated FROM list with equality conditions works as inner joins, so a
            ' link is dropped if its EstudioControl, Control or ClaseControl row is missing.
            ' ISNULL maps an unassigned cargo to 0, which is the value
            ' GuardarCargoEjecutorYCargoSupervisor treats as empty.
            Const sentenciaSql As String =
            "SELECT " +
                "c.idControl, " +
                "c.descripcionControl, " +
                "eac.idEstudioAreaControl," +
                "cc.clase, " +
                "eac.idEstudioControl, " +
                "eac.idEstudioArea, " +
                "ISNULL(eac.idCargoSupervisor,0) AS idCargoSupervisor, " +
                "ISNULL( eac.idCargoEjecutor,0)AS idCargoEjecutor " +
            "FROM " +
                " Control c, " +
                "EstudioAreaControl eac, " +
                "EstudioControl ec, " +
                "ClaseControl cc " +
            "WHERE" +
                "(eac.idEstudioArea = @idEstudioArea) AND " +
                " eac.idEstudioControl  = ec.idEstudioControl AND " +
                " ec.idControl = c.idControl AND " +
                " c.idClase  = cc.idClase AND cc.clase  =1"

            Dim dsEstudioAreaControl As New DsEstudioAreaControl
            Dim dstEstudioAreaControl As New DataSet()
            ' In VB the array bound is the upper index, so CmdParameter(0) creates a one-element
            ' array.
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)


            ' The area id is passed as the @idEstudioArea parameter and not concatenated into the
            ' SQL text.
            db.ExecuteQuery(dstEstudioAreaControl, sentenciaSql, CommandType.Text, parameters)

            ' Copies the result rows into the typed table so callers get typed columns. A query
            ' that returns zero rows leaves the typed table empty.
            dsEstudioAreaControl.TblEstudioAreaControl.Merge(dstEstudioAreaControl.Tables(0))

            Return dsEstudioAreaControl
        End Function

        ''' <summary>
        ''' Same query as ConsultarControlesAutomaticosPorArea except that it keeps only controls of
        ''' class 2 instead of class 1.
        ''' </summary>
        Public Function ConsultarControlesManualesPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl Implements IDaoEstudioAreaControl.ConsultarControlesManualesPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Only the final cc.clase = 2 condition differs from the class 1 query, so both
            ' queries return the same columns in the same shape.
            Const sentenciaSql As String =
            "SELECT " +
                "c.idControl, " +
                "c.descripcionControl, " +
                "eac.idEstudioAreaControl,cc.clase, " +
                "eac.idEstudioControl, " +
                "eac.idEstudioArea, " +
                "ISNULL(eac.idCargoSupervisor,0) AS idCargoSupervisor, " +
                "ISNULL( eac.idCargoEjecutor,0)AS idCargoEjecutor " +
            "FROM " +
                " Control c, " +
                "EstudioAreaControl eac, " +
                "EstudioControl ec, " +
                "ClaseControl cc " +
            "WHERE" +
                "(eac.idEstudioArea = @idEstudioArea) AND " +
                " eac.idEstudioControl  = ec.idEstudioControl AND " +
                " ec.idControl = c.idControl AND " +
                " c.idClase  = cc.idClase AND cc.clase  =2"

            Dim dsEstudioAreaControl As New DsEstudioAreaControl
            Dim dstEstudioAreaControl As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)


            db.ExecuteQuery(dstEstudioAreaControl, sentenciaSql, CommandType.Text, parameters)

            dsEstudioAreaControl.TblEstudioAreaControl.Merge(dstEstudioAreaControl.Tables(0))

            Return dsEstudioAreaControl
        End Function

        ''' <summary>
        ''' Derives the controls that apply to an area from its threats rather than from stored
        ''' links. The path runs area, then study threat (EstudioAmenazaArea, EstudioAmenaza), then
        ''' the threat's controls marked seleccion = 1 in EstudioAmenazaControl, and finally the
        ''' EstudioControl row of the same study.
        ''' </summary>
        Public Function ConsultarControlesPorArea(ByVal idEstudioArea As Integer) As DsEstudioAreaControl Implements IDaoEstudioAreaControl.ConsultarControlesPorArea
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' DISTINCT collapses repeats when one control is reached through several threats. For
            ' example, if control 7 is selected for threats A and B and both threats are linked to
            ' the area, only one row for control 7 is returned. The joins also require the same
            ' company across threat, control and study threat, and the same study across area,
            ' threat and EstudioControl. No idEstudioAreaControl is selected, so that column stays
            ' unset in the returned rows.
            Const sentenciaSql As String =
            "SELECT DISTINCT " +
                "c.idControl, " +
                "c.descripcionControl, " +
                "ec.idEstudioControl, " +
                "c.idClase,cc.clase, " +
                "eaa.idEstudioArea " +
            "FROM " +
                "Control c, " +
                "EstudioAmenazaArea eaa, " +
                "EstudioAmenazaControl eac, " +
                "AmenazaControl ac, " +
                "EstudioAmenaza ea, " +
                "EstudioArea eAr, " +
                "Amenaza a, " +
                "ClaseControl cc, " +
                "EstudioControl ec " +
            "WHERE" +
                "(eaa.idEstudioArea = @idEstudioArea)AND " +
                "eaa.idEstudioAmenaza= ea.idEstudioAmenaza AND " +
                "ea.idAmenaza =a.idAmenaza AND " +
                "ea.idEstudioAmenaza =eac.idEstudioAmenaza AND " +
                "eac.idAmenazaControl  = ac.idAmenazaControl AND " +
                "ac.idAmenaza  = ea.idAmenaza AND " +
                "ac.idControl  = c.idControl AND " +
                "eac.seleccion= 1 AND " +
                "eaa.idEstudioArea = eAr.idEstudioArea AND " +
                "eAr.idEstudio = ea.idEstudio AND " +
                "ea.idEmpresa  = a.idEmpresa AND " +
                "a.idEmpresa  = c.idEmpresa AND " +
                "c.idClase  =cc.idClase AND " +
                "c.idControl  = ec.idControl AND " +
                "ec.idEstudio= ea.idEstudio " +
            "ORDER BY c.idControl"

            ' Same fill-and-merge sequence as the other queries. Here the typed table receives
            ' rows that do not yet correspond to EstudioAreaControl records.
            Dim dsEstudioAreaControl As New DsEstudioAreaControl
            Dim dstEstudioAreaControl As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)


            db.ExecuteQuery(dstEstudioAreaControl, sentenciaSql, CommandType.Text, parameters)

            dsEstudioAreaControl.TblEstudioAreaControl.Merge(dstEstudioAreaControl.Tables(0))

            Return dsEstudioAreaControl
        End Function

        ''' <summary>
        ''' Lists the links actually stored for the area, for every control class, ordered by
        ''' idControl like ConsultarControlesPorArea. Because both queries return idControl and
        ''' idEstudioControl, their rows can be matched against each other.
        ''' </summary>
        Public Function ConsultarControlesPorAreaEnTabla(ByVal idEstudioArea As Integer) As DsEstudioAreaControl Implements IDaoEstudioAreaControl.ConsultarControlesPorAreaEnTabla
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' No ClaseControl join is made here, so a control without a matching class row still
            ' appears, unlike in the class-filtered queries.
            Const sentenciaSql As String =
            "SELECT " +
                "c.idControl, " +
                "c.descripcionControl, " +
                "eac.idEstudioAreaControl, " +
                "eac.idEstudioControl, " +
                "eac.idEstudioArea " +
            "FROM " +
                " Control c, " +
                "EstudioAreaControl eac, " +
                "EstudioControl ec " +
            "WHERE" +
                "(eac.idEstudioArea = @idEstudioArea) AND " +
                " eac.idEstudioControl  = ec.idEstudioControl AND " +
                " ec.idControl = c.idControl " +
            "ORDER BY c.idControl"

            Dim dsEstudioAreaControl As New DsEstudioAreaControl
            Dim dstEstudioAreaControl As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)


            db.ExecuteQuery(dstEstudioAreaControl, sentenciaSql, CommandType.Text, parameters)

            dsEstudioAreaControl.TblEstudioAreaControl.Merge(dstEstudioAreaControl.Tables(0))

            Return dsEstudioAreaControl
        End Function

        ''' <summary>
        ''' Deletes one link by its key on the database object supplied by the caller. A key that
        ''' matches no row simply deletes nothing.
        ''' </summary>
        Sub EiminarRelacionAreaControl(ByVal idEstudioAreaControl As Integer, ByVal db As IDataBase) Implements IDaoEstudioAreaControl.EiminarRelacionAreaControl
            Const sentenciaSql As String = "DELETE FROM EstudioAreaControl WHERE idEstudioAreaControl = @idEstudioAreaControl"
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioAreaControl", idEstudioAreaControl)
            db.ExecuteCommand(sentenciaSql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Inserts a link using the area and study-control ids from the given row, then writes the
        ''' generated key back into that same row. Because of this, later code holding the row sees
        ''' its new idEstudioAreaControl without reloading.
        ''' </summary>
        Function InsertarRelacionAreaControl(ByVal filaControlActual As DsEstudioAreaControl.TblEstudioAreaControlRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAreaControl.InsertarRelacionAreaControl
            ' The cargo columns are left out of the insert, so a new link starts with no executor
            ' or supervisor. SCOPE_IDENTITY in the same batch returns the identity created by this
            ' INSERT, which ExecuteScalar reads as the first column of the first row.
            Const sentenciaSql As String =
            "INSERT INTO EstudioAreaControl " +
            "(idEstudioArea,	idEstudioControl) " +
            "VALUES(" +
            "	@idEstudioArea," +
            "	@idEstudioControl); " +
            "SELECT SCOPE_IDENTITY(); "
            ' Upper bound 1 gives a two-element array, one slot for each parameter below.
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEstudioArea", filaControlActual.idEstudioArea)
            parameters(1) = New CmdParameter("@idEstudioControl", filaControlActual.idEstudioControl)
            ' CInt converts the scalar to an Integer key.
            Dim idEstudioAreaControl As Integer = CInt(db.ExecuteScalar(sentenciaSql, CommandType.Text, parameters))
            filaControlActual.idEstudioAreaControl = idEstudioAreaControl
            Return idEstudioAreaControl
        End Function

        ''' <summary>
        ''' Looks up the stored links that pair the given area with the given study control. An
        ''' empty table means the pair is not linked yet. It runs on the caller's database object so
        ''' it can be combined with InsertarRelacionAreaControl.
        ''' </summary>
        Function ConsultarExistenciaRelacionAreaControl(ByVal idEstudioArea As Integer, ByVal idEstudioControl As Integer, ByVal db As IDataBase) As DsEstudioAreaControl Implements IDaoEstudioAreaControl.ConsultarExistenciaRelacionAreaControl
            ' Filtering on both @idEstudioControl and the join to EstudioControl means that a
            ' study control with no Control row is reported as not linked.
            Const sentenciaSql As String =
            "SELECT " +
                "c.idControl, " +
                "c.descripcionControl, " +
                "eac.idEstudioAreaControl, " +
                "eac.idEstudioControl, " +
                "eac.idEstudioArea " +
            "FROM " +
                " Control c, " +
                "EstudioAreaControl eac, " +
                "EstudioControl ec " +
            "WHERE" +
                "(eac.idEstudioArea = @idEstudioArea) AND " +
                " eac.idEstudioControl  = @idEstudioControl AND " +
                " eac.idEstudioControl  = ec.idEstudioControl AND " +
                " ec.idControl = c.idControl"

            Dim dsEstudioAreaControl As New DsEstudioAreaControl
            Dim dstEstudioAreaControl As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
            parameters(1) = New CmdParameter("@idEstudioControl", idEstudioControl)

            db.ExecuteQuery(dstEstudioAreaControl, sentenciaSql, CommandType.Text, parameters)

            dsEstudioAreaControl.TblEstudioAreaControl.Merge(dstEstudioAreaControl.Tables(0))

            Return dsEstudioAreaControl
        End Function

        ''' <summary>
        ''' Loads a single link by its key, together with its control class and cargos. With an
        ''' unknown key the returned table has no rows.
        ''' </summary>
        Function ConsultarRelacionAreaControlPorIdEstudioAreaControl(ByVal idEstudioAreaControl As Integer) As DsEstudioAreaControl Implements IDaoEstudioAreaControl.ConsultarRelacionAreaControlPorIdEstudioAreaControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Joins ClaseControl without filtering on class, so the link is returned whatever its
            ' class, as long as its control has a class row.
            Const sentenciaSql As String =
            "SELECT " +
                "c.idControl, " +
                "c.descripcionControl, " +
                "eac.idEstudioAreaControl, " +
                "eac.idEstudioArea," +
                "cc.clase, " +
                "ISNULL(eac.idCargoSupervisor,0) AS idCargoSupervisor, " +
                "ISNULL(eac.idCargoEjecutor,0) AS idCargoEjecutor " +
            "FROM " +
                " Control c, " +
                "EstudioAreaControl eac, " +
                "EstudioControl ec, " +
                "ClaseControl cc " +
            "WHERE" +
                "(eac.idEstudioAreaControl = @idEstudioAreaControl) AND " +
                "eac.idEstudioControl = ec.idEstudioControl AND " +
                " ec.idControl = c.idControl AND " +
                "c.idClase =cc.idClase "

            Dim dsEstudioAreaControl As New DsEstudioAreaControl
            Dim dstEstudioAreaControl As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioAreaControl", idEstudioAreaControl)


            db.ExecuteQuery(dstEstudioAreaControl, sentenciaSql, CommandType.Text, parameters)

            dsEstudioAreaControl.TblEstudioAreaControl.Merge(dstEstudioAreaControl.Tables(0))

            Return dsEstudioAreaControl
        End Function

        ''' <summary>
        ''' Lists every cargo of the given area and marks which one is the executor of the given
        ''' link. The link condition sits in the LEFT JOIN's ON clause, so cargos that are not
        ''' assigned are still returned, with idCargoEjecutor 0.
        ''' </summary>
        Function ConsultarCargosEjecutores(ByVal idAreaEjecutora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo Implements IDaoEstudioAreaControl.ConsultarCargosEjecutores
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' For example, if the area has cargos 3 and 5 and the link's executor is 5, the rows
            ' are (3, name, 0) and (5, name, 5). A link with no executor gives 0 on every row.
            Const sentenciaSql As String =
            "SELECT " +
                "ca.idcargo, " +
                "ca.nombreCargo, " +
                "ISNULL(eac1.idCargoEjecutor,0) AS idCargoEjecutor " +
            "FROM " +
                "Cargo ca LEFT OUTER JOIN " +
                "EstudioAreaControl eac1 ON eac1.idCargoEjecutor = ca.idCargo AND " +
                "eac1.idEstudioAreaControl  = @idEstudioAreaControl " +
            "WHERE " +
                "ca.idArea=@idArea"

            Dim dsCargos As New DsCargo()
            Dim dstCargos As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idArea", idAreaEjecutora)
            parameters(1) = New CmdParameter("@idEstudioAreaControl", idEstudioAreaControl)


            db.ExecuteQuery(dstCargos, sentenciaSql, CommandType.Text, parameters)

            dsCargos.TblCargo.Merge(dstCargos.Tables(0))

            Return dsCargos
        End Function

        ''' <summary>
        ''' Supervisor counterpart of ConsultarCargosEjecutores. It lists all cargos of the
        ''' supervising area, and idCargoSupervisor equals the cargo id only on the cargo assigned
        ''' as supervisor of the link.
        ''' </summary>
        Function ConsultarCargosSupervisores(ByVal idAreaSupervisora As Integer, ByVal idEstudioAreaControl As Integer) As DsCargo Implements IDaoEstudioAreaControl.ConsultarCargosSupervisores
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The LEFT OUTER JOIN keeps every cargo of @idArea. ISNULL turns the unmatched side
            ' into 0, so each row returns either 0 or its own cargo id.
            Const sentenciaSql As String =
            "SELECT " +
                "ca.idcargo, " +
                "ca.nombreCargo, " +
                "ISNULL(eac.idCargoSupervisor,0) AS idCargoSupervisor " +
            "FROM " +
                "Cargo ca LEFT OUTER JOIN " +
                "EstudioAreaControl eac ON eac.idCargoSupervisor = ca.idCargo AND " +
                "eac.idEstudioAreaControl  = @idEstudioAreaControl " +
            "WHERE " +
                "ca.idArea=@idArea"

            Dim dsCargos As New DsCargo()
            Dim dstCargos As New DataSet()
            Dim parameters As CmdParameter() = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idArea", idAreaSupervisora)
            parameters(1) = New CmdParameter("@idEstudioAreaControl", idEstudioAreaControl)


            db.ExecuteQuery(dstCargos, sentenciaSql, CommandType.Text, parameters)

            dsCargos.TblCargo.Merge(dstCargos.Tables(0))

            Return dsCargos
        End Function

        ''' <summary>
        ''' Saves both cargo assignments of one link in a single UPDATE, taking the values from the
        ''' first row of the typed table.
        ''' </summary>
        Sub GuardarCargoEjecutorYCargoSupervisor(ByVal control As DsEstudioAreaControl) Implements IDaoEstudioAreaControl.GuardarCargoEjecutorYCargoSupervisor
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Const sentenciaSql As String = "UPDATE EstudioAreaControl SET idCargoSupervisor = @idCargoSupervisor, idCargoEjecutor = @idCargoEjecutor WHERE idEstudioAreaControl = @idEstudioAreaControl "
            Dim parameters As CmdParameter() = New CmdParameter(2) {}
            ' Only row 0 is read, and any further rows are ignored. An empty table makes this
            ' indexer throw before any SQL runs.
            parameters(0) = New CmdParameter("@idEstudioAreaControl", control.TblEstudioAreaControl(0).idEstudioAreaControl)
            ' A 0 here is the value the read queries produce for a missing cargo, so it is written
            ' back as NULL instead of as cargo id 0.
            If control.TblEstudioAreaControl(0).idCargoSupervisor = 0 Then
                parameters(1) = New CmdParameter("@idCargoSupervisor", DBNull.Value)
            Else
                parameters(1) = New CmdParameter("@idCargoSupervisor", control.TblEstudioAreaControl(0).idCargoSupervisor)
            End If
            ' Handled the same way as the supervisor: a 0 clears the executor column instead of
            ' storing 0.
            If control.TblEstudioAreaControl(0).idCargoEjecutor = 0 Then
                parameters(2) = New CmdParameter("@idCargoEjecutor", DBNull.Value)
            Else
                parameters(2) = New CmdParameter("@idCargoEjecutor", control.TblEstudioAreaControl(0).idCargoEjecutor)
            End If
            db.ExecuteCommand(sentenciaSql, CommandType.Text, parameters)
        End Sub

        ''' <summary>
        ''' Finds the study that owns a link by going from the link to its EstudioArea row, and runs
        ''' on the caller's database object.
        ''' </summary>
        Function ConsultarIdEstudioPorIdEstudioAreaControl(ByVal idEstudioAreaControl As Integer, ByVal db As IDataBase) As Integer Implements IDaoEstudioAreaControl.ConsultarIdEstudioPorIdEstudioAreaControl
            Const sentenciaSql As String = "SELECT ea.idEstudio FROM EstudioArea ea, EstudioAreaControl eac WHERE eac.idEstudioAreaControl = @idEstudioAreaControl AND eac.idEstudioArea = ea.idEstudioArea"
            Dim parameters As CmdParameter() = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEstudioAreaControl", idEstudioAreaControl)
            Return CInt(db.ExecuteScalar(sentenciaSql, CommandType.Text, parameters))
        End Function
    End Class
End Namespace
