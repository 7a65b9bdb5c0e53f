' Reads threat and treatment-action data for an audit of control compliance. Each method builds a
' fixed SQL text that joins its tables through the WHERE clause, binds one integer parameter, runs
' the query on the IDataBase obtained from LocalizadorAccesoDatos, and merges the first result
' table into a new typed dataset. Nothing is written, and a query with no matches returns the
' typed table empty. The threat lists are keyed either by a study or by a general improvement
' plan. The plan-based lists return idPlanMejoramientoAmenaza, which is the key the
' treatment-action query takes, so a caller chains them in that order.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio

Namespace AuditoriaSGR

    ''' <summary>
    ''' Holds no fields: every method resolves the database service itself, so calls share no state
    ''' with one another.
    ''' </summary>
    Public Class DaoAccionTratamientoControlSGR
        Implements IDaoAccionTratamientoControlSGR

        ''' <summary>
        ''' Lists the threats of one study whose audited company protection maps to a protection
        ''' record with valorProteccion other than 1, ordered by idEstudioAmenaza. All joins are
        ''' inner, so a study threat is dropped if its protection, description, level or threat row
        ''' is missing, for example when idProteccionEmpresaAuditoria is null, since null never
        ''' satisfies the equality.
        ''' </summary>
        Public Function ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements IDaoAccionTratamientoControlSGR.ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The aliases name the result columns the way Merge needs them, because Merge pairs
            ' the incoming columns with TblEstudioAmenaza columns by name.
            Dim qr As String = "SELECT ea.idAmenaza, ea.idEstudioAmenaza, " & _
                               "a.descripcionAmenaza, " & _
                               "ea.idProteccionEmpresaAuditoria as idProteccionEmpresa, " & _
                               "dm.texto as proteccionExistente, " & _
                               "nr.colorNivel " & _
                               "FROM EstudioAmenaza ea, " & _
                               "ProtExistenteRiesgoResidualEmpresa perrEmp, " & _
                               "ProtExistenteRiesgoResidual perr, " & _
                               "Amenaza a, " & _
                               "DescripcionModificada dm, " & _
                               "NivelRiesgo nr " & _
                               "WHERE ea.idEstudio = @idEstudio " & _
                               "AND perrEmp.idProteccionEmpresa = ea.idProteccionEmpresaAuditoria " & _
                               "AND perrEmp.idProteccion = perr.idProteccion " & _
                               "AND perrEmp.idDescripcionPE = dm.idDescripcion " & _
                               "AND perr.idNivel = nr.idNivel " & _
                               "AND ea.idAmenaza= a.idAmenaza " & _
                               "AND perr.valorProteccion <> 1 " & _
                               "ORDER BY ea.idEstudioAmenaza"
            Dim dsEstudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            arParam(0) = New CmdParameter("@idEstudio", idEstudio)
            ' ExecuteQuery fills ds, and only Tables(0) is read afterwards, so the SQL text has to
            ' stay a single SELECT for its rows to reach the caller.
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            ' Merging into a fresh typed dataset turns the untyped result into typed rows; with no
            ' match, the typed table stays empty rather than the method returning Nothing.
            dsEstudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return dsEstudioAmenaza
        End Function

        ''' <summary>
        ''' Returns the valorProteccion of the protection assigned during the audit to one study
        ''' threat, as a one-column row of TblEstudioAmenaza. The table is empty when the threat has
        ''' no idProteccionEmpresaAuditoria or no matching protection rows. A caller can compare the
        ''' value with 1, the value that the study listing above leaves out.
        ''' </summary>
        Public Function ConsultarValorProteccionAmenazaParaAuditoria(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements IDaoAccionTratamientoControlSGR.ConsultarValorProteccionAmenazaParaAuditoria
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "SELECT perr.valorProteccion " & _
                               "FROM EstudioAmenaza ea, " & _
                               "ProtExistenteRiesgoResidualEmpresa perrEmp, " & _
                               "ProtExistenteRiesgoResidual perr " & _
                               "WHERE ea.idEstudioAmenaza = @idEstudioAmenaza " & _
                               "AND perrEmp.idProteccionEmpresa = ea.idProteccionEmpresaAuditoria " & _
                               "AND perrEmp.idProteccion = perr.idProteccion"
            Dim dsEstudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            arParam(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            dsEstudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return dsEstudioAmenaza
        End Function

        ''' <summary>
        ''' Lists the selected threats (seleccion = 1) of one general improvement plan, ordered by
        ''' idAmenaza. Each row carries the same protection, description and level details as the
        ''' study listing, plus fields from the plan's threat row.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoAccionTratamientoControlSGR.ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' ISNULL turns a missing idManejabilidad into 0, so callers can test for 0 instead of
            ' DBNull. pma.idPlanMejoramientoAmenaza is the key that
            ' ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles
            ' expects. The join to PlanMejoramientoGeneral keeps only plan threat rows whose
            ' general plan row exists.
            Dim qr As String = "SELECT ea.idAmenaza, " & _
                               "ea.idEstudio, " & _
                               "ea.idEstudio, " & _
                               "ea.idEstudioAmenaza, " & _
                               "a.descripcionAmenaza, " & _
                               "ea.idProteccionEmpresaAuditoria as idProteccionEmpresa, " & _
                               "dm.texto as proteccionExistente, " & _
                               "nr.colorNivel, " & _
                               "ISNULL(pma.idManejabilidad,0) as idManejabilidad, " & _
                               "pma.idPlanMejoramientoAmenaza " & _
                               "FROM EstudioAmenaza ea, " & _
                               "ProtExistenteRiesgoResidualEmpresa perrEmp, " & _
                               "ProtExistenteRiesgoResidual perr, " & _
                               "Amenaza a, " & _
                               "DescripcionModificada dm, " & _
                               "NivelRiesgo nr, " & _
                               "PlanMejoramientoAmenaza pma, " & _
                               "PlanMejoramientoGeneral pmg " & _
                               "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                               "AND pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral " & _
                               "AND ea.idEstudioAmenaza = pma.idEstudioAmenaza " & _
                               "AND perrEmp.idProteccionEmpresa = ea.idProteccionEmpresaAuditoria " & _
                               "AND perrEmp.idProteccion = perr.idProteccion " & _
                               "AND perrEmp.idDescripcionPE = dm.idDescripcion " & _
                               "AND perr.idNivel = nr.idNivel " & _
                               "AND ea.idAmenaza= a.idAmenaza " & _
                               "AND ea.seleccion = 1 " & _
                               "ORDER BY ea.idAmenaza"
            Dim dsEstudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            ' The parameter name has to match the @idPlanMejoramientoGeneral placeholder in the
            ' text, or the query has no value for it.
            arParam(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            dsEstudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return dsEstudioAmenaza
        End Function

        ''' <summary>
        ''' Lists the treatment actions of one plan threat. DescripcionModificada is joined twice
        ''' under separate aliases (dmal and dmp), so one row yields both the alternative text and
        ''' the priority text. The state's valorRecomendacion is added to each action. An action
        ''' whose priority, study-threat alternative, alternative or state row is missing is left
        ''' out, since every join is inner.
        ''' </summary>
        Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles(ByVal idPlanMejoramientoAmenaza As Integer) As DsAccionTratamiento Implements IDaoAccionTratamientoControlSGR.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' eaa.idEstudioAmenaza is reached through the alternative the action is tied to, which
            ' lets a caller link each action back to its study threat.
            Dim qr As String = "SELECT at.idAccionTratamiento, at.descripcionAccion, at.detalleAccion, at.fechaCompromiso, at.fechaSeguimiento, dmal.texto as alternativa,  dmp.texto as prioridad, at.idPlanMejoramientoAmenaza, eaa.idEstudioAmenaza, at.idEstadoAccion, er.valorRecomendacion " & _
                               "FROM AccionTratamiento at,  " & _
                               "DescripcionModificada dmal, " & _
                               "DescripcionModificada dmp, " & _
                               "PrioridadAccionTratamiento p, " & _
                               "EstudioAmenazaAlternativa eaa, " & _
                               "AlternativaTratamiento alt, " & _
                               "EstadoRecomendacion er  " & _
                               "WHERE at.idPlanMejoramientoAmenaza = @idPlanMejoramientoAmenaza " & _
                               "AND at.idPrioridad = p.idPrioridad " & _
                               "AND eaa.idAlternativa = alt.idAlternativa " & _
                               "AND at.idEstudioAmenazaAlternativa = eaa.idEstudioAmenazaAlternativa " & _
                               "AND p.idDescripcion = dmp.idDescripcion " & _
                               "AND alt.idDescripcion = dmal.idDescripcion " & _
                               "AND at.idEstadoAccion = er.idEstadoAccion"
            Dim dsAccionTratamiento As New DsAccionTratamiento
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            arParam(0) = New CmdParameter("@idPlanMejoramientoAmenaza", idPlanMejoramientoAmenaza)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            ' Only TblAccionTratamiento is filled; the columns are matched to it by name,
            ' including the alternativa and prioridad aliases.
            dsAccionTratamiento.TblAccionTratamiento.Merge(ds.Tables(0))
            Return dsAccionTratamiento
        End Function

        ''' <summary>
        ''' Selects the same columns, with the same filters and order, as
        ''' ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles: the selected threats of
        ''' one general improvement plan, ordered by idAmenaza. It serves the follow-up planning
        ''' step. The two SQL texts are separate, so a change to one does not carry over to the
        ''' other.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles(ByVal idPlanMejoramientoGeneral As Integer) As DsEstudioAmenaza Implements IDaoAccionTratamientoControlSGR.ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim qr As String = "SELECT ea.idAmenaza, " & _
                               "ea.idEstudio, " & _
                               "ea.idEstudio, " & _
                               "ea.idEstudioAmenaza, " & _
                               "a.descripcionAmenaza, " & _
                               "ea.idProteccionEmpresaAuditoria as idProteccionEmpresa, " & _
                               "dm.texto as proteccionExistente, " & _
                               "nr.colorNivel, " & _
                               "ISNULL(pma.idManejabilidad,0) as idManejabilidad, " & _
                               "pma.idPlanMejoramientoAmenaza " & _
                               "FROM EstudioAmenaza ea, " & _
                               "ProtExistenteRiesgoResidualEmpresa perrEmp, " & _
                               "ProtExistenteRiesgoResidual perr, " & _
                               "Amenaza a, " & _
                               "DescripcionModificada dm, " & _
                               "NivelRiesgo nr, " & _
                               "PlanMejoramientoAmenaza pma, " & _
                               "PlanMejoramientoGeneral pmg " & _
                               "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                               "AND pma.idPlanMejoramientoGeneral = pmg.idPlanMejoramientoGeneral " & _
                               "AND ea.idEstudioAmenaza = pma.idEstudioAmenaza " & _
                               "AND perrEmp.idProteccionEmpresa = ea.idProteccionEmpresaAuditoria " & _
                               "AND perrEmp.idProteccion = perr.idProteccion " & _
                               "AND perrEmp.idDescripcionPE = dm.idDescripcion " & _
                               "AND perr.idNivel = nr.idNivel " & _
                               "AND ea.idAmenaza= a.idAmenaza " & _
                               "AND ea.seleccion = 1 " & _
                               "ORDER BY ea.idAmenaza"
            Dim dsEstudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet
            Dim arParam(0) As CmdParameter
            arParam(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            db.ExecuteQuery(ds, qr, CommandType.Text, arParam)
            ' As in the other listings, only the first result table is merged, and a plan with no
            ' selected threats returns an empty TblEstudioAmenaza.
            dsEstudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return dsEstudioAmenaza
        End Function

    End Class
End Namespace
