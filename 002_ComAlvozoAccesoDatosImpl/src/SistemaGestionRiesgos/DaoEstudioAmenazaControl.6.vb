Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports System.Text

Namespace SistemaGestionRiesgos

    Partial Public Class DaoEstudioAmenazaControl
        Implements IDaoEstudioAmenazaControl

        Public Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion(ByVal idEmpresa As Int32, ByVal idEstudioAmenaza As Int32, ByVal descripcionControl As String) As DsEstudioAmenazaControl Implements IDaoEstudioAmenazaControl.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' The nested joins first pair AmenazaControl with every EstudioAmenazaControl row of
            ' @idEstudioAmenaza. The outer ON then keeps only pairs whose link belongs to this
            ' control. A control with no such link still yields one row, with all eac columns
            ' NULL, which ISNULL turns into 0, so 0 means "not linked". DESC puts linked rows
            ' first because SQL Server sorts NULL lowest.
            sql = "SELECT c.idControl, c.descripcionControl, ISNULL (eac.idEstudioAmenazaControl, 0) AS idEstudioAmenazaControl, ISNULL (eac.idEstudioAmenaza,0) AS idEstudioAmenaza, ISNULL( eac.idAmenazaControl,0)AS idAmenazaControl FROM Control c LEFT OUTER JOIN AmenazaControl ac LEFT OUTER JOIN EstudioAmenazaControl eac ON eac.idEstudioAmenaza = @idEstudioAmenaza ON  ac.idControl = c.idControl AND eac.idAmenazaControl = ac.idAmenazaControl WHERE c.idEmpresa = @idEmpresa AND c.descripcionControl like @descripcionControl ORDER BY eac.idEstudioAmenazaControl DESC"

            Dim dsEstudioAmenazaControl As New DsEstudioAmenazaControl()
            Dim dataSet As New DataSet()

            ' Dim cmdParameters(2) sets the upper bound, giving three elements. Adding a parameter
            ' without raising the bound makes the assignment throw IndexOutOfRangeException.
            Dim cmdParameters(2) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            cmdParameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
            ' Wrapping in % makes this a substring match. Any % or _ in the input acts as a
            ' wildcard. An empty or Nothing description becomes "%%" and matches every control of
            ' the company.
            cmdParameters(2) = New CmdParameter("@descripcionControl", "%" & descripcionControl & "%")

            db.ExecuteQuery(dataSet, sql, CommandType.Text, cmdParameters)

            ' Only the first result table is read. The SELECT aliases must match the
            ' TblEstudioAmenazaControl column names, or Merge adds the values as extra columns
            ' instead of filling the typed ones.
            dsEstudioAmenazaControl.TblEstudioAmenazaControl.Merge(dataSet.Tables(0))

            Return dsEstudioAmenazaControl

        End Function

        ''' <summary>
        ''' Uses the same join as the description search, so the all-zero row for an unlinked
        ''' control and the ordering behave the same way. An exact id normally yields one row, or
        ''' one per link when the control is linked to the study threat through several
        ''' AmenazaControl rows.
        ''' </summary>
        Public Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl(ByVal idEmpresa As Int32, ByVal idEstudioAmenaza As Int32, ByVal idControl As Int32) As DsEstudioAmenazaControl Implements IDaoEstudioAmenazaControl.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            sql = "SELECT c.idControl, c.descripcionControl, ISNULL (eac.idEstudioAmenazaControl, 0) AS idEstudioAmenazaControl, ISNULL (eac.idEstudioAmenaza,0) AS idEstudioAmenaza, ISNULL( eac.idAmenazaControl,0)AS idAmenazaControl FROM Control c LEFT OUTER JOIN AmenazaControl ac LEFT OUTER JOIN EstudioAmenazaControl eac ON eac.idEstudioAmenaza = @idEstudioAmenaza ON  ac.idControl = c.idControl AND eac.idAmenazaControl = ac.idAmenazaControl WHERE c.idEmpresa = @idEmpresa AND c.idControl = @idControl ORDER BY eac.idEstudioAmenazaControl DESC"

            Dim dsEstudioAmenazaControl As New DsEstudioAmenazaControl()
            Dim dataSet As New DataSet()

            Dim cmdParameters(2) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            cmdParameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
            cmdParameters(2) = New CmdParameter("@idControl", idControl)

            db.ExecuteQuery(dataSet, sql, CommandType.Text, cmdParameters)

            dsEstudioAmenazaControl.TblEstudioAmenazaControl.Merge(dataSet.Tables(0))

            Return dsEstudioAmenazaControl

        End Function

        Function ConsultarAmenazasSinControles(ByVal idEmpresa As Int32, ByVal idEstudio As Int32, ByVal idEscenario As Int32) As System.Data.DataSet Implements IDaoEstudioAmenazaControl.ConsultarAmenazasSinControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The AmenazaControl join also requires the link's threat to equal the row's threat. A
            ' link pointing at another threat's control therefore shows idEstudioAmenazaControl
            ' but NULL control columns.
            Dim sql As String = "SELECT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, EstudioAmenaza.idEstudioAmenaza, EstudioAmenazaControl.idEstudioAmenazaControl, Control.idControl, Control.descripcionControl FROM EstudioAmenaza INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza INNER JOIN EstudioAmenazaEscenario ON EstudioAmenazaEscenario.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario LEFT JOIN EstudioAmenazaControl ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza AND EstudioAmenazaControl.idEstudioEscenario = EstudioEscenario.idEstudioEscenario LEFT JOIN AmenazaControl ON AmenazaControl.idAmenazaControl = EstudioAmenazaControl.idAmenazaControl AND AmenazaControl.idAmenaza = Amenaza.idAmenaza LEFT JOIN Control ON Control.idControl = AmenazaControl.idControl WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND EstudioEscenario.idEscenario = @idEscenario AND EstudioAmenaza.seleccion = 1 ORDER BY Amenaza.idAmenaza, Control.idControl "

            Dim cmdParameters(2) As CmdParameter
            Dim ds As New System.Data.DataSet

            cmdParameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            cmdParameters(1) = New CmdParameter("@idEstudio", idEstudio)
            cmdParameters(2) = New CmdParameter("@idEscenario", idEscenario)

            db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)

            Return ds

        End Function

        ''' <summary>
        ''' The subquery keeps scenarios of the study whose linked threats have no seleccion = 1.
        ''' Threats with 0 and 0 sum to 0 and are listed. Threats with 0 and 1 sum to 1 and are not.
        ''' A scenario with no threats gets NULL, which IsNull makes 0, so it is listed with
        ''' idAmenaza NULL. The outer query returns one row per scenario/threat pair of the kept
        ''' scenarios.
        ''' </summary>
        Function EscenariosSinAmenazas(ByVal idEmpresa As Int32, ByVal idEstudio As Int32) As System.Data.DataSet Implements IDaoEstudioAmenazaControl.EscenariosSinAmenazas
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT EstudioEscenario.idEscenario, EstudioAmenaza.idAmenaza FROM EstudioEscenario LEFT JOIN EstudioAmenazaEscenario ON EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario LEFT JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza WHERE EstudioEscenario.idEstudio = @idEstudio AND EstudioEscenario.idEscenario IN ( SELECT EstudioEscenario.idEscenario FROM EstudioEscenario LEFT JOIN EstudioAmenazaEscenario ON EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario LEFT JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza WHERE EstudioEscenario.idEstudio = @idEstudio GROUP BY EstudioEscenario.idEscenario HAVING SUM(Cast(IsNull(EstudioAmenaza.seleccion, 0) As Int)) = 0)"

            Dim cmdParameters(0) As CmdParameter
            Dim ds As New System.Data.DataSet
            cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)

            Return ds

        End Function

        ''' <summary>
        ''' Terminado is 1 when the threat has at least one EstudioAmenazaControl row for exactly
        ''' this study scenario. Unlike ControlesPorAmenaza, a link with NULL idEstudioEscenario
        ''' does not count here. DISTINCT folds the one-row-per-control output back to one row per
        ''' threat.
        ''' </summary>
        Function AmenazaParaAsignarControl(ByVal idEmpresa As Int32, ByVal idEstudio As Int32, ByVal idEstudioEscenario As Int32) As System.Data.DataSet Implements IDaoEstudioAmenazaControl.AmenazaParaAsignarControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT DISTINCT Amenaza.idAmenaza, Amenaza.descripcionAmenaza, EstudioAmenaza.idEstudioAmenaza, Amenaza.detalleAmenaza, CASE WHEN EstudioAmenazaControl.idEstudioAmenazaControl IS NULL THEN 0 ELSE 1 END AS Terminado FROM EstudioAmenaza INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza INNER JOIN EstudioAmenazaEscenario ON EstudioAmenazaEscenario.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario LEFT JOIN EstudioAmenazaControl ON EstudioAmenazaControl.idEstudioEscenario = EstudioEscenario.idEstudioEscenario AND EstudioAmenazaControl.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND EstudioAmenaza.seleccion = 1 AND EstudioEscenario.idEstudioEscenario = @idEstudioEscenario ORDER BY Amenaza.idAmenaza "

            Dim cmdParameters(2) As CmdParameter
            Dim ds As New System.Data.DataSet

            cmdParameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            cmdParameters(1) = New CmdParameter("@idEstudio", idEstudio)
            cmdParameters(2) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)

            db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)

            Return ds

        End Function

        Function ControlesPorAmenaza(ByVal idEmpresa As Int32, ByVal idEstudio As Int32, ByVal idEstudioAmenaza As Int32, ByVal idEstudioEscenario As Int32, ByVal idControl As String, ByVal descripcionControl As String) As System.Data.DataSet Implements IDaoEstudioAmenazaControl.ControlesPorAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As New StringBuilder(
                "SELECT Control.idControl, " & _
                        "Control.descripcionControl, " & _
                        "Control.detalleControl, " & _
                        "Control.idClase, " & _
                        "Control.idTipo, " & _
                        "Clase.texto AS ClaseControl, " & _
                        "Tipo.texto AS TipoControl, " & _
                        "IsNull(ControlAmenaza.idControl, 0) AS Seleccionado, " & _
                        "IsNull(ControlAmenaza.idAmenazaControl, 0) AS AmenazaCtl, " & _
                        "IsNull(ControlAmenaza.idEstudioAmenazaControl, 0) AS EstudioAmenazaCtl " & _
                    "FROM Control " & _
                        "INNER JOIN TipoControl ON TipoControl.idTipo = Control.idTipo " & _
                        "INNER JOIN DescripcionModificada AS Tipo ON Tipo.idDescripcion = " & _
                            "TipoControl.idDescripcion " & _
                        "INNER JOIN ClaseControl ON ClaseControl.idClase = Control.idClase " & _
                        "INNER JOIN DescripcionModificada AS Clase ON Clase.idDescripcion = " & _
                            "ClaseControl.idDescripcion " & _
                        "LEFT JOIN (SELECT AmenazaControl.idControl, AmenazaControl.idAmenazaControl, " & _
                            "EstudioAmenazaControl.idEstudioAmenazaControl " & _
                            "FROM AmenazaControl " & _
                            "INNER JOIN EstudioAmenazaControl ON " & _
                                "EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                            "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = " & _
                            "EstudioAmenazaControl.idEstudioAmenaza " & _
                            "WHERE EstudioAmenazaControl.idEstudioAmenaza = @idEstudioAmenaza " & _
                                "AND EstudioAmenaza.idEstudio = @idEstudio " & _
                                "AND IsNull(EstudioAmenazaControl.idEstudioEscenario, @idEstudioEscenario) = " & _
                                "@idEstudioEscenario) AS ControlAmenaza " & _
                            "ON ControlAmenaza.idControl = Control.idControl " & _
                    "WHERE Control.idEmpresa = @idEmpresa ")

            ' Each filter is appended only for a non-empty value. VB string comparison treats
            ' Nothing as "", so Nothing also means no filter.
            If idControl <> "" Then
                sql.Append("AND Control.idControl = IsNull(@idControl, Control.idControl) ")
            End If

            If descripcionControl <> "" Then
                sql.Append("AND Control.descripcionControl LIKE IsNull(@descripcionControl, " & _
                    "Control.descripcionControl) ")
            End If

            ' ORDER BY 8 sorts by the eighth SELECT column, Seleccionado, by position. Adding,
            ' removing or reordering any of the first eight columns silently changes the sort key.
            ' Seleccionado holds the control id or 0, so DESC lists controls already linked to the
            ' study threat first, then all others by id.
            sql.Append("ORDER BY 8 DESC, Control.idControl")

            Dim ds As New System.Data.DataSet
            Dim cmdParameters(5) As CmdParameter

            cmdParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            cmdParameters(1) = New CmdParameter("@idEmpresa", idEmpresa)
            cmdParameters(2) = New CmdParameter("@idEstudio", idEstudio)
            cmdParameters(3) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            ' Both parameters are always sent, and the query simply ignores one whose clause was
            ' not appended. IIf evaluates both branches, which is harmless here because each
            ' branch is a plain value.
            cmdParameters(4) = New CmdParameter("@idControl",
                IIf(idControl = "", DBNull.Value, idControl))
            cmdParameters(5) = New CmdParameter("@descripcionControl",
                IIf(descripcionControl = "", DBNull.Value, "%" & descripcionControl & "%"))

            db.ExecuteQuery(ds, sql.ToString(), CommandType.Text, cmdParameters)

            Return ds
        End Function

        ''' <summary>
        ''' The single column has no name, so callers must read it by position. There is one row per
        ''' EstudioAmenazaEscenario of the plan's threat within the same study. When the plan has
        ''' idEstudioEscenario set, every row carries that value. Otherwise each row gives one of
        ''' the threat's linked scenarios. An unknown action id returns no rows.
        ''' </summary>
        Function EstudioEscenarioEnAccionTratamiento(ByVal idAccionTratamiento As Object) _
            As System.Data.DataSet _
            Implements IDaoEstudioAmenazaControl.EstudioEscenarioEnAccionTratamiento
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT IsNull(PlanMejoramientoAmenaza.idEstudioEscenario, " & _
                "EstudioEscenario.idEstudioEscenario) FROM AccionTratamiento " & _
                "INNER JOIN PlanMejoramientoAmenaza ON AccionTratamiento.idPlanMejoramientoAmenaza = " &
                    "PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza " & _
                "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = " & _
                    "PlanMejoramientoAmenaza.idEstudioAmenaza " & _
                "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenazaEscenario.idEstudioAmenaza = " & _
                    "EstudioAmenaza.idEstudioAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudioEscenario = " & _
                    "EstudioAmenazaEscenario.idEstudioEscenario " & _
                    "AND EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio " & _
                "WHERE AccionTratamiento.idAccionTratamiento = @idAccionTratamiento "

            Dim ds As New System.Data.DataSet
            Dim cmdParameters(0) As CmdParameter

            cmdParameters(0) = New CmdParameter("@idAccionTratamiento",
                idAccionTratamiento)

            db.ExecuteQuery(ds, sql, CommandType.Text, cmdParameters)

            Return ds
        End Function

        ''' <summary>
        ''' The name goes with CommandType.StoredProcedure, so it is called by name rather than run
        ''' as SQL text, and nothing is read back.
        ''' </summary>
        Sub ActualizaEscenarioAmenazaControl(ByVal idEstudio As Integer) _
            Implements IDaoEstudioAmenazaControl.ActualizaEscenarioAmenazaControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SP_EscenarioAmenazaControl"

            Dim cmdParameters(0) As CmdParameter
            cmdParameters(0) = New CmdParameter("@idEstudio", idEstudio)

            db.ExecuteNonQuery(sql, CommandType.StoredProcedure, cmdParameters)
        End Sub

        ''' <summary>
        ''' Lists the treatment actions of one general improvement plan whose study threat has
        ''' tieneControl = 1. There is one row per action, scenario and
        ''' GuiaAutoaseguramientoControl.idMonitoreo value, because that column is in the GROUP BY.
        ''' Every join is INNER, so an action missing a priority, state, alternative, supervisor,
        ''' executor or guide answer is left out. The HAVING repeats the Evaluacion arguments with
        ''' 'VP' and drops groups where the function returns 1. A NULL result also drops the group,
        ''' since NULL &lt;&gt; 1 is not true. Both calls use the same argument expressions, so a
        ''' change to one must be mirrored in the other for the filter to judge the same figures.
        ''' </summary>
        Function PlaneacionDelSeguimientoAccionMejora(ByVal idEmpresa As Int32, ByVal idEstudio As Int32, _
            ByVal idMonitoreo As Int32, ByVal idPlanMejoramientoGeneral As Int32) As System.Data.DataSet _
            Implements IDaoEstudioAmenazaControl.PlaneacionDelSeguimientoAccionMejora

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Evaluacion passes fn_ProteccionMonitoreo the inherent risk and a percentage of the
            ' guide answers against 5 points per answer. For example, answers 4, 5 and 3 give 12 /
            ' (3 * 5.0) * 100 = 80.00. The 5.0 keeps the division decimal even if the answer
            ' column is an integer. Decimal(5,2) tops out at 999.99, so an average answer above
            ' 49.99 would overflow. Repeating every row the same number of times, as the extra
            ' joins can, changes neither AVG nor the SUM/COUNT ratio.
            Dim strSql As String = "SELECT Amenaza.idAmenaza, " & _
                                        "Amenaza.descripcionAmenaza, " & _
                                        "dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, " & _
                                            "AVG(RiesgoInherente.valorRiesgoInherente), " & _
                                            "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                                                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), " & "'DP') AS Evaluacion, " &
                                        "AccionTratamiento.idAccionTratamiento, " & _
                                        "AccionTratamiento.descripcionAccion, " & _
                                        "AccionTratamiento.detalleAccion, " & _
                                        "AccionTratamiento.fechaCompromiso, " & _
                                         "AccionTratamiento.fechaSeguimiento, " & _
                                        "dmPrioridad.texto AS prioridad, " & _
                                        "dmAlternativa.texto AS alternativa, " & _
                                        "dmEstado.texto AS estado, " & _
                                        "cgEjecutor.nombreCargo AS cargoEjecutor, " & _
                                        "fnEjecutor.nombreFuncionario AS funcionarioEjecutor, " & _
                                        "cgSupervisor.nombreCargo AS cargoSupervisor, " & _
                                        "fnSupervisor.nombreFuncionario AS funcionarioSupervisor, " & _
                                        "Escenario.idEscenario, " & _
                                        "Escenario.descripcionEscenario " & _
                                    "FROM EstudioAmenazaControl " & _
                                    "INNER JOIN EstudioAmenaza ON EstudioAmenaza.idEstudioAmenaza = " & _
                                        "EstudioAmenazaControl.idEstudioAmenaza " & _
                                    "INNER JOIN AmenazaControl ON EstudioAmenazaControl.idAmenazaControl = " & _
                                        "AmenazaControl.idAmenazaControl " & _
                                    "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza " & _
                                        "AND Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                                    "INNER JOIN EstudioEscenario ON " & _
                                        "EstudioEscenario.idEstudio = EstudioAmenaza.idEstudio " & _
                                        "AND EstudioEscenario.idEstudioEscenario = " & _
                                        "EstudioAmenazaControl.idEstudioEscenario " & _
                                    "INNER JOIN EstudioAmenazaEscenario ON EstudioAmenaza.idEstudioAmenaza = " & _
                                        "EstudioAmenazaEscenario.idEstudioAmenaza " & _
                                        "AND EstudioEscenario.idEstudioEscenario = " & _
                                        "EstudioAmenazaEscenario.idEstudioEscenario " & _
                                    "INNER JOIN Escenario ON Escenario.idEscenario = " & _
                                        "EstudioEscenario.idEscenario " & _
                                        "AND Escenario.idEmpresa = " & _
                                        "EstudioAmenaza.idEmpresa " & _
                                    "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                                    "INNER JOIN EstudioEscenarioAmenazaControl ON " & _
                                        "EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                                        "EstudioAmenazaEscenario.idEstudioAmenazaEscenario " & _
                                        "AND Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                                    "INNER JOIN GuiaAutoaseguramientoControl ON " & _
                                    "EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza " & _
                                        "AND Control.idControl = GuiaAutoaseguramientoControl.idControl " & _
                                        "AND GuiaAutoaseguramientoControl.idEstudioAmenaza = " & _
                                            "EstudioAmenazaControl.idEstudioAmenaza " & _
                                    "INNER JOIN AreaOrganizacional ON AreaOrganizacional.idArea = " & _
                                        "GuiaAutoaseguramientoControl.idArea " & _
                                    "INNER JOIN RiesgoInherente ON RiesgoInherente.idRiesgo = " & _
                                        "EstudioAmenaza.idRiesgoInherente " & _
                                    "INNER JOIN Empresa ON Empresa.idEmpresa = EstudioAmenaza.idEmpresa " & _
                                        "AND RiesgoInherente.idMetodo = Empresa.idMetodo " & _
                                    "INNER JOIN PlanMejoramientoAmenaza ON " & _
                                        "PlanMejoramientoAmenaza.idEstudioAmenaza = " & _
                                            "EstudioAmenaza.idEstudioAmenaza " & _
                                        "AND PlanMejoramientoAmenaza.idEstudioEscenario = " & _
                                        "EstudioEscenario.idEstudioEscenario " & _
                                    "INNER JOIN AccionTratamiento ON PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza = " & _
                                        "AccionTratamiento.idPlanMejoramientoAmenaza " & _
                                    "INNER JOIN PrioridadAccionTratamiento ON PrioridadAccionTratamiento.idPrioridad = " & _
                                        "AccionTratamiento.idPrioridad " & _
                                    "INNER JOIN DescripcionModificada dmPrioridad ON " & _
                                        "dmPrioridad.idDescripcion = PrioridadAccionTratamiento.idDescripcion " & _
                                    "INNER JOIN EstudioAmenazaAlternativa ON " & _
                                        "EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaAlternativa.idEstudioAmenaza " & _
                                        "AND EstudioAmenazaAlternativa.idEstudioAmenazaAlternativa = " & _
                                            "AccionTratamiento.idEstudioAmenazaAlternativa " & _
                                    "INNER JOIN AlternativaTratamiento ON " & _
                                        "AlternativaTratamiento.idAlternativa = EstudioAmenazaAlternativa.idAlternativa " & _
                                    "INNER JOIn DescripcionModificada dmAlternativa ON " & _
                                        "dmAlternativa.idDescripcion = AlternativaTratamiento.idDescripcion " & _
                                    "INNER JOIN EstadoRecomendacion ON " & _
                                        "EstadoRecomendacion.idEstadoAccion = AccionTratamiento.idEstadoAccion " & _
                                        "INNER JOIN DescripcionModificada dmEstado On " & _
                                            "dmEstado.idDescripcion = EstadoRecomendacion.idDescripcion " & _
                                    "INNER JOIN Cargo cgSupervisor ON " & _
                                        "cgSupervisor.idCargo = AccionTratamiento.idCargoSupervisor " & _
                                    "INNER JOIN Cargo cgEjecutor ON " & _
                                        "cgEjecutor.idCargo = AccionTratamiento.idCargoEjecutor " & _
                                    "INNER JOIN Funcionario fnSupervisor ON " & _
                                        "fnSupervisor.idFuncionario = AccionTratamiento.idFuncionarioSupervisor " & _
                                    "INNER JOIN Funcionario fnEjecutor ON " & _
                                        "fnEjecutor.idFuncionario = AccionTratamiento.idFuncionarioEjecutor " & _
                                    "WHERE EstudioAmenaza.tieneControl = 1 " & _
                                    "AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL " & _
                                    "AND PlanMejoramientoAmenaza.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                                    "GROUP BY EstudioAmenaza.idEstudioAmenaza, " & _
                                    "Amenaza.idAmenaza, " & _
                                    "Amenaza.descripcionAmenaza, " & _
                                    "GuiaAutoaseguramientoControl.idMonitoreo, " & _
                                    "EstudioEscenario.idEstudioEscenario, " & _
                                    "Escenario.idEscenario, " & _
                                    "Escenario.descripcionEscenario, " & _
                                    "EstudioAmenaza.idEstudio, " & _
                                    "EstudioEscenario.idEstudioEscenario, " & _
                                    "PlanMejoramientoAmenaza.idManejabilidad, " & _
                                    "PlanMejoramientoAmenaza.idPlanMejoramientoAmenaza, " & _
                                    "AccionTratamiento.idAccionTratamiento, " & _
                                        "AccionTratamiento.descripcionAccion, " & _
                                        "AccionTratamiento.detalleAccion, " & _
                                        "AccionTratamiento.fechaCompromiso, " & _
                                        "AccionTratamiento.fechaSeguimiento, " & _
                                        "dmPrioridad.texto, " & _
                                        "dmAlternativa.texto, " & _
                                        "dmEstado.texto," & _
                                        "cgEjecutor.nombreCargo, " & _
                                        "fnEjecutor.nombreFuncionario, " & _
                                        "cgSupervisor.nombreCargo, " & _
                                        "fnSupervisor.nombreFuncionario " & _
                                    "HAVING dbo.fn_ProteccionMonitoreo (@idEmpresa, @idEstudio, " &
                                        "AVG(RiesgoInherente.valorRiesgoInherente), " & _
                                            "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                                                "(Count(1) * 5.0) * 100) AS Decimal (5,2)), " &
                                            "'VP') <> 1"

            Dim ds As New System.Data.DataSet
            Dim cmdParameters(3) As CmdParameter

            cmdParameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            cmdParameters(1) = New CmdParameter("@idEstudio", idEstudio)
            cmdParameters(2) = New CmdParameter("@idMonitoreo", idMonitoreo)
            cmdParameters(3) = New CmdParameter("@idPlanMejoramientogeneral", idPlanMejoramientoGeneral)

            db.ExecuteQuery(ds, strSql, CommandType.Text, cmdParameters)

            Return ds
        End Function


    End Class

End Namespace
