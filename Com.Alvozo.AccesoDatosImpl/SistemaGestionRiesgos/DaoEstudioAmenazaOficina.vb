' Manages the links between study threats and offices for two processes: monitoring, stored in
' EstudioAmenazaOficina, and control-compliance audits, stored in EstudioAmenazaOficinaAuditoria.
' The two insert methods take the caller's IDataBase and return the new identity. The query and
' update methods fetch their own IDataBase from LocalizadorAccesoDatos. Both processes share
' DsEstudioAmenazaOficina as their carrier. Audit queries alias their columns to the monitoring
' names, and the audit update reads the monitoring fields of the typed row, so one typed table
' serves both processes.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.DsEstudioAmenazaOficina
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
Public Class DaoEstudioAmenazaOficina
    Implements IDaoEstudioAmenazaOficina
    ''' <summary>
    ''' Copies idEstudioAmenaza and idEstudioAmenazaArea from an area-level threat row into a new
    ''' office link. The vbTab characters only add whitespace to the SQL.
    ''' </summary>
    Public Function GuardarRelacionAmenazaOficina(ByVal idEstudioOficina As Integer, ByVal filaAmenaza As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenazaOficina.GuardarRelacionAmenazaOficina

        Const sqlInsert As String = "INSERT INTO EstudioAmenazaOficina " & _
                                    "( idEstudioOficina," & vbTab & _
                                    "idEstudioAmenaza," & _
                                    "idEstudioAmenazaArea) " & _
                                    "VALUES" & _
                                    "(@idEstudioOficina," & vbTab & _
                                    "@idEstudioAmenaza," & vbTab & _
                                    "@idEstudioAmenazaArea); " & _
                                        "SELECT SCOPE_IDENTITY(); "


        Dim cmdParams As CmdParameter() = New CmdParameter(2) {}
        cmdParams(0) = New CmdParameter("@idEstudioAmenaza", filaAmenaza.idEstudioAmenaza)
        cmdParams(1) = New CmdParameter("@idEstudioAmenazaArea", filaAmenaza.idEstudioAmenazaArea)
        cmdParams(2) = New CmdParameter("@idEstudioOficina", idEstudioOficina)

        ' SCOPE_IDENTITY() in the same batch makes ExecuteScalar return the new
        ' idEstudioAmenazaOficina. The value is converted implicitly to the Integer return type.
        Return db.ExecuteScalar(sqlInsert, System.Data.CommandType.Text, cmdParams)

    End Function


    Public Function ConsultarAmenazasDeMonitoreoAsociadasAOficina(ByVal idEstudioOficina As Integer, ByVal idMonitoreo As Integer) As DsEstudioAmenazaOficina Implements IDaoEstudioAmenazaOficina.ConsultarAmenazasDeMonitoreoAsociadasAOficina
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The join with GuiaAutoaseguramientoControl limits results to threats that have a guide
        ' row for this monitoring and office. DISTINCT collapses duplicates when several guide
        ' rows match the same link. ISNULL turns an unset protection into 0, so callers see 0
        ' rather than DBNull when no protection has been chosen.
        Const sql As String = "SELECT DISTINCT ea.idAmenaza, eao.idEstudioAmenazaOficina, eao.idEstudioOficina, eao.idEstudioAmenaza, a.descripcionAmenaza," & _
                                " ISNULL(eao.idProteccionEmpresaMonitoreo, 0) AS idProteccionEmpresaMonitoreo" & _
                            " FROM " & _
                            " EstudioAmenazaOficina eao, EstudioAmenaza ea, Amenaza a, " & _
                            " GuiaAutoaseguramientoControl g, EstudioOficina eo" & _
                            " WHERE" & _
                            "(eao.idEstudioOficina = @idEstudioOficina) AND" & _
                            " g.idMonitoreo = @idMonitoreo AND " & _
                            " eao.idEstudioAmenaza  = ea.idEstudioAmenaza AND" & _
                            " ea.idAmenaza= a.idAmenaza AND" & _
                            " eao.idEstudioOficina = g.idEstudioOficina AND" & _
                            " g.idAmenaza = ea.idAmenaza AND" & _
                            " eo.idOficina = g.idOficina AND" & _
                            " eo.idEstudioOficina = eao.idEstudioOficina"
        Dim ds As New DsEstudioAmenazaOficina
        Dim dsTemporal As New DataSet

        Dim cmdParams As CmdParameter() = New CmdParameter(1) {}
        cmdParams(0) = New CmdParameter("@idEstudioOficina", idEstudioOficina)
        cmdParams(1) = New CmdParameter("@idMonitoreo", idMonitoreo)
        db.ExecuteQuery(dsTemporal, sql, System.Data.CommandType.Text, cmdParams)

        ' The merge is by column name. Each selected or aliased column fills the typed
        ' TblEstudioAmenazaOficina column of the same name.
        ds.TblEstudioAmenazaOficina.Merge(dsTemporal.Tables(0))
        Return ds
    End Function

    Public Function ConsultarAmenazasDeMonitoreoAsociadasAAmenazaArea(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaOficina Implements IDaoEstudioAmenazaOficina.ConsultarAmenazasDeMonitoreoAsociadasAAmenazaArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only offices whose idMonitoreoActual equals the study's idMonitoreoActual are returned,
        ' so links from earlier monitorings of the same area threat are excluded. The stored
        ' monitoring protection and residual values come back as they are, and only the protection
        ' id is defaulted to 0.
        Const sql As String = "SELECT eao.idEstudioAmenazaOficina, eao.idEstudioOficina, eao.idEstudioAmenaza, ea.idEstudioAmenaza, a.descripcionAmenaza, eao.idEstudioAmenazaArea, eao.proteccionExistenteMonitoreo, eao.riesgoResidualMonitoreo, ISNULL(eao.idProteccionEmpresaMonitoreo, 0)as idProteccionEmpresaMonitoreo" & _
                            " FROM EstudioAmenazaOficina eao, EstudioAmenaza ea, Amenaza a, EstudioOficina eo, Estudio e" & _
                            " WHERE" & _
                            "(eao.idEstudioAmenazaArea = @idEstudioAmenazaArea) AND eao.idEstudioAmenaza  = ea.idEstudioAmenaza " & _
                            " AND ea.idAmenaza = a.idAmenaza" & _
                            " AND eao.idEstudioOficina = eo.idEstudioOficina" & _
                            " AND eo.idMonitoreoActual = e.idMonitoreoActual" & _
                            " AND e.idEstudio= ea.idEstudio"
        Dim ds As New DsEstudioAmenazaOficina
        Dim dsTemporal As New DataSet

        Dim cmdParams As CmdParameter() = New CmdParameter(0) {}
        cmdParams(0) = New CmdParameter("@idEstudioAmenazaArea", idEstudioAmenazaArea)
        db.ExecuteQuery(dsTemporal, sql, System.Data.CommandType.Text, cmdParams)

        ds.TblEstudioAmenazaOficina.Merge(dsTemporal.Tables(0))
        Return ds
    End Function

    Public Sub GuardarPEyRRDeMonitoreo(ByVal amenazaOficina As DsEstudioAmenazaOficina) Implements IDaoEstudioAmenazaOficina.GuardarPEyRRDeMonitoreo
        ' Updates every EstudioAmenazaOficina row that has this idEstudioAmenaza and
        ' idEstudioOficina pair. The pair is used instead of idEstudioAmenazaOficina.
        Const sqlUpdate As String = "UPDATE EstudioAmenazaOficina" & _
                                     " SET proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo," & _
                                     " riesgoResidualMonitoreo = @riesgoResidualMonitoreo," & _
                                     " idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo" & _
                                     " WHERE idEstudioAmenaza = @idEstudioAmenaza" & _
                                     " AND idEstudioOficina = @idEstudioOficina"

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim cmdParams As CmdParameter() = New CmdParameter(4) {}
        ' Only the first row of the table is read, so the dataset must hold at least one row.
        ' Indexing an empty typed table throws before any SQL runs, and any additional rows are
        ' ignored.
        cmdParams(0) = New CmdParameter("@proteccionExistenteMonitoreo", amenazaOficina.TblEstudioAmenazaOficina(0).proteccionExistenteMonitoreo)
        cmdParams(1) = New CmdParameter("@riesgoResidualMonitoreo", amenazaOficina.TblEstudioAmenazaOficina(0).riesgoResidualMonitoreo)
        cmdParams(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", amenazaOficina.TblEstudioAmenazaOficina(0).idProteccionEmpresaMonitoreo)
        cmdParams(3) = New CmdParameter("@idEstudioAmenaza", amenazaOficina.TblEstudioAmenazaOficina(0).idEstudioAmenaza)
        cmdParams(4) = New CmdParameter("@idEstudioOficina", amenazaOficina.TblEstudioAmenazaOficina(0).idEstudioOficina)

        db.ExecuteCommand(sqlUpdate, System.Data.CommandType.Text, cmdParams)
    End Sub

    Public Function GuardarRelacionAmenazaOficinaParaCumplimientoControles(ByVal idEstudioOficinaAuditoria As Integer, ByVal filaAmenaza As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow, ByVal db As IDataBase) As Integer Implements IDaoEstudioAmenazaOficina.GuardarRelacionAmenazaOficinaParaCumplimientoControles
        ' Mirrors GuardarRelacionAmenazaOficina for audits. The row is inserted into
        ' EstudioAmenazaOficinaAuditoria, keyed by idEstudioOficinaAuditoria, and SCOPE_IDENTITY()
        ' returns the new audit link id.
        Const sqlInsert As String = "INSERT INTO EstudioAmenazaOficinaAuditoria " & _
                                    "( idEstudioOficinaAuditoria," & vbTab & _
                                    "idEstudioAmenaza," & _
                                    "idEstudioAmenazaArea) " & _
                                    "VALUES" & _
                                    "(@idEstudioOficinaAuditoria," & vbTab & _
                                    "@idEstudioAmenaza," & vbTab & _
                                    "@idEstudioAmenazaArea); " & _
                                        "SELECT SCOPE_IDENTITY(); "

        Dim cmdParams As CmdParameter() = New CmdParameter(2) {}
        cmdParams(0) = New CmdParameter("@idEstudioAmenaza", filaAmenaza.idEstudioAmenaza)
        cmdParams(1) = New CmdParameter("@idEstudioAmenazaArea", filaAmenaza.idEstudioAmenazaArea)
        cmdParams(2) = New CmdParameter("@idEstudioOficinaAuditoria", idEstudioOficinaAuditoria)

        Return db.ExecuteScalar(sqlInsert, System.Data.CommandType.Text, cmdParams)

    End Function

    Public Sub GuardarPEyRRDeAuditoriaCumplControl(ByVal amenazaOficina As DsEstudioAmenazaOficina) Implements IDaoEstudioAmenazaOficina.GuardarPEyRRDeAuditoriaCumplControl
        Const sqlUpdate As String = "UPDATE EstudioAmenazaOficinaAuditoria" & _
                                     " SET proteccionExistenteAuditoria = @proteccionExistenteAuditoria," & _
                                     " riesgoResidualAuditoria = @riesgoResidualAuditoria," & _
                                     " idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria" & _
                                     " WHERE idEstudioAmenaza = @idEstudioAmenaza" & _
                                     " AND idEstudioOficinaAuditoria = @idEstudioOficinaAuditoria"

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim cmdParams As CmdParameter() = New CmdParameter(4) {}
        ' The audit columns are filled from the typed row's monitoring fields, and
        ' idEstudioOficina carries the audit office id. Callers must therefore put the audit
        ' values into those monitoring-named fields before calling. Only row 0 is used, so an
        ' empty table throws.
        cmdParams(0) = New CmdParameter("@proteccionExistenteAuditoria", amenazaOficina.TblEstudioAmenazaOficina(0).proteccionExistenteMonitoreo)
        cmdParams(1) = New CmdParameter("@riesgoResidualAuditoria", amenazaOficina.TblEstudioAmenazaOficina(0).riesgoResidualMonitoreo)
        cmdParams(2) = New CmdParameter("@idProteccionEmpresaAuditoria", amenazaOficina.TblEstudioAmenazaOficina(0).idProteccionEmpresaMonitoreo)
        cmdParams(3) = New CmdParameter("@idEstudioAmenaza", amenazaOficina.TblEstudioAmenazaOficina(0).idEstudioAmenaza)
        cmdParams(4) = New CmdParameter("@idEstudioOficinaAuditoria", amenazaOficina.TblEstudioAmenazaOficina(0).idEstudioOficina)

        db.ExecuteCommand(sqlUpdate, System.Data.CommandType.Text, cmdParams)
    End Sub

    Public Function ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAOficina(ByVal idEstudioOficinaAuditoria As Integer, ByVal idPlanAuditoria As Integer) As DsEstudioAmenazaOficina Implements IDaoEstudioAmenazaOficina.ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAOficina
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Only the protection id is aliased to the monitoring name, after ISNULL turns null into
        ' 0. idEstudioAmenazaAuditoria and idEstudioOficinaAuditoria keep their audit names in the
        ' result. DISTINCT removes duplicates produced when several GuiaCumplControlAuditoria rows
        ' match the same link for this plan and office.
        Const sql As String = "SELECT DISTINCT ea.idAmenaza, eao.idEstudioAmenazaAuditoria, eao.idEstudioOficinaAuditoria, eao.idEstudioAmenaza, a.descripcionAmenaza," & _
                                " ISNULL(eao.idProteccionEmpresaAuditoria, 0) AS idProteccionEmpresaMonitoreo" & _
                            " FROM " & _
                            " EstudioAmenazaOficinaAuditoria eao, EstudioAmenaza ea, Amenaza a," & _
                            " GuiaCumplControlAuditoria g, EstudioOficinaAuditoria eo" & _
                            " WHERE" & _
                            " eao.idEstudioOficinaAuditoria = @idEstudioOficinaAuditoria AND" & _
                            " g.idPlanAuditoria = @idPlanAuditoria AND " & _
                            " eao.idEstudioAmenaza  = ea.idEstudioAmenaza AND" & _
                            " ea.idAmenaza= a.idAmenaza AND" & _
                            " eao.idEstudioOficinaAuditoria = g.idEstudioOficinaAuditoria AND" & _
                            " g.idAmenaza = ea.idAmenaza AND" & _
                            " eo.idOficina = g.idOficina AND" & _
                            " eo.idEstudioOficinaAuditoria = eao.idEstudioOficinaAuditoria"
        Dim ds As New DsEstudioAmenazaOficina
        Dim dsTemporal As New DataSet

        Dim cmdParams As CmdParameter() = New CmdParameter(1) {}
        cmdParams(0) = New CmdParameter("@idEstudioOficinaAuditoria", idEstudioOficinaAuditoria)
        cmdParams(1) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        db.ExecuteQuery(dsTemporal, sql, System.Data.CommandType.Text, cmdParams)

        ds.TblEstudioAmenazaOficina.Merge(dsTemporal.Tables(0))
        Return ds
    End Function

    Public Function ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAAmenazaArea(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaOficina Implements IDaoEstudioAmenazaOficina.ConsultarAmenazasDeAuditoriaCumplControlesAsociadasAAmenazaArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The join with PlanAuditoria only requires the office's plan to exist, so links from
        ' every audit plan for the area threat are returned. proteccionExistenteAuditoria and
        ' riesgoResidualAuditoria keep their audit names, while the protection id is aliased and
        ' defaulted to 0.
        Const sql As String = "SELECT eao.idEstudioAmenazaAuditoria, eao.idEstudioOficinaAuditoria, eao.idEstudioAmenaza, a.descripcionAmenaza, eao.idEstudioAmenazaArea, eao.proteccionExistenteAuditoria, eao.riesgoResidualAuditoria, ISNULL(eao.idProteccionEmpresaAuditoria, 0)as idProteccionEmpresaMonitoreo" & _
                            " FROM EstudioAmenazaOficinaAuditoria eao, EstudioAmenaza ea, Amenaza a, EstudioOficinaAuditoria eo, PlanAuditoria p" & _
                            " WHERE" & _
                            " eao.idEstudioAmenazaArea = @idEstudioAmenazaArea AND eao.idEstudioAmenaza  = ea.idEstudioAmenaza " & _
                            " AND ea.idAmenaza = a.idAmenaza" & _
                            " AND eao.idEstudioOficinaAuditoria = eo.idEstudioOficinaAuditoria" & _
                            " AND eo.idPlanAuditoria = p.idPlanAuditoria"
        Dim ds As New DsEstudioAmenazaOficina
        Dim dsTemporal As New DataSet

        Dim cmdParams As CmdParameter() = New CmdParameter(0) {}
        cmdParams(0) = New CmdParameter("@idEstudioAmenazaArea", idEstudioAmenazaArea)
        db.ExecuteQuery(dsTemporal, sql, System.Data.CommandType.Text, cmdParams)

        ds.TblEstudioAmenazaOficina.Merge(dsTemporal.Tables(0))
        Return ds
    End Function

    Public Function ConsultarPorcentajeCumplimientoAmenazaEnOficina(ByVal idEstudioAmenazaAuditoria As Integer) As DsEstudioAmenazaOficina Implements IDaoEstudioAmenazaOficina.ConsultarPorcentajeCumplimientoAmenazaEnOficina
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Returns the single audit link with this id. Its audit protection and residual values are
        ' renamed to the monitoring names. descripcionRiesgo joins the protection value and the
        ' residual-risk text with a hyphen, so a value of 3 and the text "Bajo" give "3-Bajo". The
        ' inner join on idProteccionEmpresaAuditoria means a link with no audit protection chosen
        ' yields an empty table.
        Const sql As String = "SELECT eaa.idEstudioAmenazaAuditoria, eaa.idEstudioAmenaza, a.idAmenaza, a.descripcionAmenaza, eaa.proteccionExistenteAuditoria as proteccionExistenteMonitoreo, eaa.riesgoResidualAuditoria as riesgoResidualMonitoreo, (CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as descripcionRiesgo" & _
                                " FROM EstudioAmenazaOficinaAuditoria eaa, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, DescripcionModificada dr, EstudioAmenaza ea, Amenaza a" & _
                                " WHERE eaa.idEstudioAmenazaAuditoria = @idEstudioAmenazaAuditoria" & _
                                " AND eaa.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa" & _
                                " AND pe.idProteccion = p.idProteccion AND pe.idDescripcionRR = dr.idDescripcion" & _
                                " AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.idAmenaza = a.idAmenaza"
        Dim ds As New DsEstudioAmenazaOficina
        Dim dsTemporal As New DataSet

        Dim cmdParams As CmdParameter() = New CmdParameter(0) {}
        cmdParams(0) = New CmdParameter("@idEstudioAmenazaAuditoria", idEstudioAmenazaAuditoria)
        db.ExecuteQuery(dsTemporal, sql, System.Data.CommandType.Text, cmdParams)

        ' An empty result leaves TblEstudioAmenazaOficina with no rows. Callers that read row 0
        ' must check the count first.
        ds.TblEstudioAmenazaOficina.Merge(dsTemporal.Tables(0))
        Return ds
    End Function
End Class
End Namespace
