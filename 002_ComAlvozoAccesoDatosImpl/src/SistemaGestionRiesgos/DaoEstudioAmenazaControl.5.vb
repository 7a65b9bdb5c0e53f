Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    Partial Public Class DaoEstudioAmenazaControl
        Implements IDaoEstudioAmenazaControl

#Region "Metodos Individuales"

        Public Function ReporteResumenEvaluacionAmenazasPorAgenteYSegmento(ByVal IdEstudio As Integer) As System.Data.DataSet _
        Implements IDaoEstudioAmenazaControl.ReporteResumenEvaluacionAmenazasPorAgenteYSegmento
            ' Obtained from the locator, so this query runs on its own IDataBase and not on any db
            ' a caller may be using.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Every risk value is cast to float before AVG because AVG over an integer column
            ' truncates. For values 2 and 3, the integer average is 2, while the float average is
            ' 2.5 and ROUND(...,0) gives 3. The result stays a float, so the report receives 3.0,
            ' not an int.
            Dim consulta = "SELECT ag.idAgente,ag.nombreAgente,ag.interno, ROUND(AVG(CONVERT(float,ria.valorRiesgoInherente)),0) AS RiesgoInherenteAgente, " & _
                        "ROUND(AVG(CONVERT(float,ria1.valorRiesgoInherente)),0) AS RiesgoDespuesControlesAgente, s.idSegmento,s.nombreSegmento, " & _
                        "ROUND(AVG(CONVERT(float,ris.valorRiesgoInherente)),0) AS RiesgoInherenteSegmento, ROUND(AVG(CONVERT(float,ris1.valorRiesgoInherente)),0) AS RiesgoDespuesControlesSegmento " & _
                        "FROM EstudioAmenazaSegmento eas,EstudioAmenaza ea,AgenteGenerador ag, Segmento s, RiesgoInherente ria, RiesgoInherente ria1, " & _
                        "RiesgoInherenteEmpresa riea, RiesgoInherenteEmpresa riea1, DescripcionModificada dria, DescripcionModificada ddca,  RiesgoInherente ris, " & _
                        "RiesgoInherente ris1, RiesgoInherenteEmpresa ries, RiesgoInherenteEmpresa ries1, DescripcionModificada dris, DescripcionModificada ddcs " & _
                        " WHERE ea.idEstudio = @idEstudio AND ea.idEstudioAmenaza = eas.idEstudioAmenaza AND ag.idAgente = eas.idAgente AND s.idSegmento = eas.idSegmento " & _
                        "AND s.idAgente = eas.idAgente AND ea.idRiesgoInherente = ria.idRiesgo AND ria.idRiesgo = riea.idRiesgo AND riea.idDescripcion = dria.idDescripcion " & _
                        "AND riea.idEmpresa = ea.idEmpresa AND ea.idRiesgoDDControles = ria1.idRiesgo AND ria1.idRiesgo = riea1.idRiesgo AND riea1.idDescripcion = ddca.idDescripcion " & _
                        "AND riea1.idEmpresa = ea.idEmpresa AND ea.idRiesgoInherente = ris.idRiesgo AND ris.idRiesgo = ries.idRiesgo AND ries.idDescripcion = dris.idDescripcion " & _
                        "AND ries.idEmpresa = ea.idEmpresa AND ea.idRiesgoDDControles = ris1.idRiesgo AND ris1.idRiesgo = ries1.idRiesgo AND ries1.idDescripcion = ddcs.idDescripcion " & _
                        "AND ries1.idEmpresa = ea.idEmpresa GROUP BY ag.idAgente,ag.nombreAgente,ag.interno,s.idSegmento,s.nombreSegmento " & _
                        "ORDER BY ag.idAgente,s.idSegmento "
            ' Reports return the untyped DataSet, whose columns are exactly the aliases in the
            ' SELECT.
            Dim ds As New System.Data.DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudio", IdEstudio)
            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)
            Return ds
        End Function

        Public Function ReporteSeguimientoAccionesTratamientoPorEstado(ByVal idPlanMejoramientoGeneral As Integer) As System.Data.DataSet _
        Implements IDaoEstudioAmenazaControl.ReporteSeguimientoAccionesTratamientoPorEstado
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' CONVERT to VARCHAR is required because + between a number and text would attempt a
            ' numeric conversion of the text. With valorRecomendacion 2, the label becomes "2 - "
            ' followed by the description text. A NULL description makes the whole label NULL.
            Dim consulta = "SELECT DISTINCT (CONVERT(VARCHAR, er.valorRecomendacion)+' - ' +der.texto) as EstadoAccionTratamiento, " & _
                            "a.idAmenaza, a.descripcionAmenaza, dpe.texto as Evaluacion, det.texto as EfectividadAT, derie.texto as EstadoRiesgo,  " & _
                            "eae.criterio1, eae.criterio2, eae.criterio3, eae.criterio4,  " & _
                            "at.idAccionTratamiento, at.descripcionAccion,  " & _
                            "at.detalleAccion, at.comentario " & _
                            "FROM AccionTratamiento at, PlanMejoramientoAmenaza pma, " & _
                            "EstadoRecomendacion er, DescripcionModificada der, " & _
                            "EfectividadTratamiento et, DescripcionModificada det, EstadoRiesgo erie, DescripcionModificada derie, EstudioAmenaza ea, " & _
                            "ProtExistenteRiesgoResidualEmpresa pee, DescripcionModificada dpe, " & _
                            "EstudioAmenazaEscenario eae, Amenaza a " & _
                            "WHERE pma.idPlanMejoramientoGeneral = @idPlanMejoramientoGeneral " & _
                            "AND pma.idPlanmejoramientoAmenaza = at.idplanMejoramientoAmenaza " & _
                            "AND at.idEstadoAccion = er.idEstadoAccion AND er.idDescripcion = der.idDescripcion " & _
                            "AND pma.idEfectividad = et.idEfectividad AND et.idDescripcion = det.idDescripcion " & _
                            "AND pma.idEstadoRiesgo = erie.idEstadoRiesgo AND erie.idDescripcion = derie.idDescripcion " & _
                            "AND pma.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                            "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa AND pee.idDescripcionPE = dpe.idDescripcion " & _
                            "AND eae.idProteccionEmpresa = ea.idProteccionEmpresa " & _
                            "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza AND pee.idProteccionEmpresa = ea.idProteccionEmpresa " & _
                            "AND pee.idProteccionEmpresa = eae.idProteccionEmpresa AND ea.idAmenaza = a.idAmenaza "
            Dim ds As New System.Data.DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idPlanMejoramientoGeneral", idPlanMejoramientoGeneral)
            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)
            Return ds

        End Function

        ''' <summary>
        ''' Returns nothing when the study threat has tieneControl off, even if selected control
        ''' rows exist. Only rows with seleccion = 1 are considered.
        ''' </summary>
        Public Function ConsultarEstudioAmenazaControlPorIdEstudioAmenazaParaCalcularFactorCosto(idEstudioAmenaza As Integer) As DsEstudioAmenazaControl Implements IDaoEstudioAmenazaControl.ConsultarEstudioAmenazaControlPorIdEstudioAmenazaParaCalcularFactorCosto
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim consulta = "SELECT c.idControl, c.descripcionControl,eac.idEstudioAmenazaControl, eac.idEstudioAmenaza, eac.idAmenazaControl, dmcc.texto as claseControl, dmtc.texto as tipoControl, " &
                            "c.idTipo, cc.valorClase, ea.tieneControl, ISNULL(eac.idFactorCostoControl, 0) as idFactorCostoControl FROM " &
                            "Control c, AmenazaControl ac, EstudioAmenazaControl eac, DescripcionModificada dmcc, DescripcionModificada dmtc, TipoControl tc, ClaseControl cc, EstudioAmenaza ea " &
                            "WHERE eac.idEstudioAmenaza = @idEstudioAmenaza " &
                            "AND ea.tieneControl = 1 " &
                            "AND eac.seleccion = 1 " &
                            "AND eac.idEstudioAmenaza = ea.idEstudioAmenaza " &
                            "AND eac.idAmenazaControl = ac.idAmenazaControl " &
                            "AND ac.idControl = c.idControl " &
                            "AND c.idTipo = tc.idTipo " &
                            "AND tc.idDescripcion = dmtc.idDescripcion " &
                            "AND c.idClase = cc.idClase " &
                            "AND cc.idDescripcion = dmcc.idDescripcion " &
                            "ORDER BY c.idControl"

            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            ' DataTable.Merge matches columns by name. The SQL aliases must therefore equal the
            ' typed table's column names, or the values land in extra columns that Merge adds.
            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn
        End Function

        Public Function ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales(ByVal idEstudio As Integer) As DataSet _
        Implements IDaoEstudioAmenazaControl.ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The only difference from the manual report's filter is cc.clase = 1 here versus 2
            ' there. Only study areas marked seleccionImprimir = 1 are listed.
            Dim consulta = "SELECT ao.idArea, ao.nombreArea, c.idControl, c.descripcionControl,dm1.texto AS TextoTipo, dm2.texto AS TextoEfectividad, " & _
                           "ao1.nombreArea AS AreaOrganizacionalSupervisora, ca.nombreCargo AS CargoSupervisor " & _
                           "FROM EstudioArea ea,AreaOrganizacional ao, EstudioAreaControl eac, EstudioControl ec, Control c, ClaseControl cc, TipoControl tc, " & _
                           "DescripcionModificada dm1, EfectividadControl efc, DescripcionModificada dm2, Cargo ca, AreaOrganizacional ao1 " & _
                           "WHERE(ea.idEstudio = @idEstudio) " & _
                           "AND ea.idArea = ao.idArea " & _
                           "AND ea.seleccionImprimir = 1 " & _
                           "AND ea.idEstudioArea = eac.idEstudioArea " & _
                           "AND eac.idEstudioControl = ec.idEstudioControl " & _
                           "AND ec.idControl = c.idControl " & _
                           "AND c.idClase  =cc.idClase " & _
                           "AND cc.clase  =1 " & _
                           "AND c.idTipo = tc.idTipo " & _
                           "AND tc.idDescripcion = dm1.idDescripcion " & _
                           "AND c.idEfectividadControl = efc.idEfectividadControl " & _
                           "AND efc.idDescripcion = dm2.idDescripcion " & _
                           "AND eac.idCargoSupervisor = ca.idcargo " & _
                           "AND ca.idArea = ao1.idArea " & _
                           "ORDER BY ao.idArea, c.idControl, ao1.idArea, ca.idCargo"
            Dim ds As New System.Data.DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)
            Return ds
        End Function

        Public Function ReporteControlesManualesEjecutadosPorAreasOrganizacionales(ByVal idEstudio As Integer) As DataSet _
        Implements IDaoEstudioAmenazaControl.ReporteControlesManualesEjecutadosPorAreasOrganizacionales
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Requires both a supervisor and an executor cargo. A control missing either one is
            ' left out of this report.
            Dim consulta = "SELECT ao.idArea, ao.nombreArea, c.idControl, c.descripcionControl,dm1.texto AS TextoTipo, dm2.texto AS TextoEfectividad, " & _
                           "ca1.nombreCargo AS  CargoEjecutor, ao1.nombreArea AS AreaOrganizacionalSupervisora,  ca.nombreCargo AS CargoSupervisor " & _
                           "FROM EstudioArea ea,AreaOrganizacional ao, EstudioAreaControl eac, EstudioControl ec,  Control c, ClaseControl cc, TipoControl tc, " & _
                           "DescripcionModificada dm1, EfectividadControl efc, DescripcionModificada dm2, Cargo ca, AreaOrganizacional ao1, Cargo ca1 " & _
                           "WHERE ea.idEstudio = @idEstudio " & _
                           "AND ea.idArea = ao.idArea " & _
                           "AND ea.seleccionImprimir = 1 " & _
                           "AND ea.idEstudioArea = eac.idEstudioArea " & _
                           "AND eac.idEstudioControl = ec.idEstudioControl " & _
                           "AND ec.idControl = c.idControl " & _
                           "AND c.idClase  =cc.idClase " & _
                           "AND cc.clase  =2 " & _
                           "AND c.idTipo = tc.idTipo " & _
                           "AND tc.idDescripcion = dm1.idDescripcion " & _
                           "AND c.idEfectividadControl = efc.idEfectividadControl " & _
                           "AND efc.idDescripcion = dm2.idDescripcion " & _
                           "AND eac.idCargoSupervisor = ca.idcargo AND ca.idArea = ao1.idArea AND eac.idCargoEjecutor = ca1.idCargo " & _
                           "ORDER BY ao.idArea, c.idControl, ca1.idCargo, ao1.idArea, ca.idCargo "
            Dim ds As New System.Data.DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)
            Return ds
        End Function

        Public Function ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles(ByVal idEstudio As Integer) As DataSet _
        Implements IDaoEstudioAmenazaControl.ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The first branch yields one row per control for its supervisor cargo, and the second
            ' yields one for its executor cargo. UNION rather than UNION ALL removes duplicates,
            ' so a cargo that both supervises and executes a control appears once. The final ORDER
            ' BY sorts the combined set.
            Dim consulta = "SELECT ao.idArea, ao.nombreArea, ca.idCargo, ca.nombreCargo, c.idControl, c.descripcionControl, dm1.texto as TextoTipo, dm2.texto as TextoClase, eac.idCargoSupervisor, ISNULL(eac.idCargoEjecutor, 0) as idCargoEjecutor " & _
                            "FROM AreaOrganizacional ao, EstudioArea ea, EstudioAreaControl eac, EstudioControl ec, Control c, Cargo ca,TipoControl tc, DescripcionModificada dm1, ClaseControl efc, DescripcionModificada dm2 " & _
                            "WHERE(ea.idEstudio = @idEstudio) " & _
                            "AND ea.idArea = ao.idArea AND ea.seleccionImprimir = 1 " & _
                            "AND ea.idEstudioArea = eac.idEstudioArea " & _
                            "AND eac.idEstudioControl = ec.idEstudioControl AND ec.idControl = c.idControl " & _
                            "AND c.idTipo = tc.idTipo AND tc.idDescripcion = dm1.idDescripcion  AND c.idClase = efc.idClase AND efc.idDescripcion = dm2.idDescripcion " & _
                            "AND ca.idCargo= eac.idCargoSupervisor UNION " & _
                            "SELECT ao.idArea, ao.nombreArea, ca.idCargo, ca.nombreCargo, c.idControl, c.descripcionControl, dm1.texto as TextoTipo, dm2.texto as TextoClase, eac.idCargoSupervisor, ISNULL(eac.idCargoEjecutor, 0) as idCargoEjecutor " & _
                            "FROM AreaOrganizacional ao, EstudioArea ea, EstudioAreaControl eac, EstudioControl ec, Control c, Cargo ca,TipoControl tc, DescripcionModificada dm1, ClaseControl efc, DescripcionModificada dm2 " & _
                            "WHERE(ea.idEstudio = @idEstudio) " & _
                            "AND ea.idArea = ao.idArea AND ea.seleccionImprimir = 1 " & _
                            "AND ea.idEstudioArea = eac.idEstudioArea " & _
                            "AND eac.idEstudioControl = ec.idEstudioControl AND ec.idControl = c.idControl " & _
                            "AND c.idTipo = tc.idTipo AND tc.idDescripcion = dm1.idDescripcion  AND c.idClase = efc.idClase AND efc.idDescripcion = dm2.idDescripcion " & _
                            "AND ca.idCargo= eac.idCargoEjecutor " & _
                            "ORDER BY ao.idArea, ca.idCargo, c.idControl"
            Dim ds As New System.Data.DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)
            Return ds
        End Function

        ''' <summary>
        ''' The control is matched through the scenario links. A relation therefore yields one row
        ''' per matching EstudioEscenarioAmenazaControl row, and the same idEstudioAmenazaControl
        ''' can repeat. Test for any row, not for exactly one.
        ''' </summary>
        Public Function ConsultarExistenciaDeControlesPorAmenaza(idEstudioAmenaza As Integer, idControl As Integer, db As IDataBase) As DsEstudioAmenazaControl _
        Implements IDaoEstudioAmenazaControl.ConsultarExistenciaDeControlesPorAmenaza

            Dim consulta = "SELECT eac.idEstudioAmenazaControl, eac.idEstudioAmenaza, ac.idControl FROM EstudioAmenazaControl eac, EstudioAmenazaEscenario eae, EstudioEscenarioAmenazaControl eeac, AmenazaControl ac " & _
                            "WHERE eac.idEstudioAmenaza = @idEstudioAmenaza AND eac.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                            "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario " & _
                            "AND eeac.idControl = @idControl AND eeac.idControl = ac.idControl AND ac.idAmenazaControl = eac.idAmenazaControl"
            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            ' In VB the bound is the upper index, so (1) holds two parameters and (0) holds one.
            Dim oParameters(1) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            oParameters(1) = New CmdParameter("@idControl", idControl)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn
        End Function

        Public Function ConsultarControlesDeAmenazaPorIdEstudioAmenaza(idEstudioAmenaza As Integer) As DsEstudioAmenazaControl Implements IDaoEstudioAmenazaControl.ConsultarControlesDeAmenazaPorIdEstudioAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Returns every relation of the study threat, selected or not.
            Dim consulta = "SELECT eac.idEstudioAmenaza, eac.idAmenazaControl, ac.idControl FROM EstudioAmenazaControl eac, AmenazaControl ac " &
                            "WHERE eac.idEstudioAmenaza = @idEstudioAmenaza AND eac.idAmenazaControl = ac.idAmenazaControl"
            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn
        End Function


        Public Function ConsultarExistenciaDeControlesPorAmenazaParaActualizarEstudioAmenaza(idEstudioAmenaza As Integer, db As IDataBase) As DsEstudioAmenazaControl Implements IDaoEstudioAmenazaControl.ConsultarExistenciaDeControlesPorAmenazaParaActualizarEstudioAmenaza

            ' Same join as ConsultarControlesDeAmenazaPorIdEstudioAmenaza, restricted to selected
            ' rows. It runs on the caller's db.
            Dim consulta = "SELECT eac.idEstudioAmenaza, eac.idAmenazaControl, ac.idControl FROM EstudioAmenazaControl eac, AmenazaControl ac " &
                            "WHERE eac.idEstudioAmenaza = @idEstudioAmenaza AND eac.idAmenazaControl = ac.idAmenazaControl " &
                            "AND eac.seleccion = 1"

            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn
        End Function

        Public Function ConsultarExistenciaDeRelacionEntreEstudioAmenazaAndAmenazaControl(idEstudioAmenaza As Integer, _
                                                                                          idAmenazaControl As Integer, _
                                                                                          idEstudioEscenario As Integer, _
                                                                                          db As IDataBase) As DsEstudioAmenazaControl _
        Implements IDaoEstudioAmenazaControl.ConsultarExistenciaDeRelacionEntreEstudioAmenazaAndAmenazaControl

            ' Matches on all three ids, so the same threat-control pair can exist once per
            ' scenario. An empty table means that pair has no row for this scenario.
            Dim consulta = "SELECT  idEstudioAmenazaControl, idEstudioAmenaza, idAmenazaControl  " &
                            "FROM EstudioAmenazaControl " &
                            "WHERE idEstudioAmenaza = @idEstudioAmenaza AND idAmenazaControl = @idAmenazaControl AND idEstudioEscenario = @idEstudioEscenario"

            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(2) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            oParameters(1) = New CmdParameter("@idAmenazaControl", idAmenazaControl)
            oParameters(2) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)
            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn
        End Function

        Public Function ConsultarCostoTotalDeControl(idEstudioAmenazaControl As Integer) As DsEstudioAmenazaControl Implements IDaoEstudioAmenazaControl.ConsultarCostoTotalDeControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' SELECT * returns the whole row, so the result's columns follow the table definition.
            ' Columns missing from the typed table are added by Merge. An unknown id yields an
            ' empty table.
            Dim consulta = "SELECT * FROM EstudioAmenazaControl eac WHERE eac.idEstudioAmenazaControl = @idEstudioAmenazaControl "

            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenazaControl", idEstudioAmenazaControl)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn
        End Function

        Public Function ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(idEstudioAmenaza As Integer) As DsEstudioAmenazaControl _
        Implements IDaoEstudioAmenazaControl.ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' Each cost is mapped from NULL to 0, so every row carries numbers that can be summed
            ' directly. costoTotControl is read as stored; it is not recomputed from the other
            ' four costs.
            Dim consulta = "SELECT c.idControl, c.descripcionControl, eac.idEstudioAmenazaControl, ISNULL(eac.costoAdquisicion, 0) as costoAdquisicion, " & _
                           "ISNULL(eac.costoOperacional, 0) as costoOperacional, ISNULL(eac.costoInstalacion, 0) as costoInstalacion, " & _
                           "ISNULL(eac.costoMantenimiento, 0) as costoMantenimiento, ISNULL(eac.aporteControl, 0) as aporteControl, " & _
                           "ISNULL(eac.costoTotControl, 0) as costoTotControl, dtc.texto as tipoControl, dcc.texto as claseControl FROM Control c, EstudioAmenazaControl eac, AmenazaControl ac, TipoControl tc, ClaseControl cc, " & _
                           "DescripcionModificada dtc, DescripcionModificada dcc " & _
                           "WHERE eac.idEstudioAmenaza = @idEstudioAmenaza AND eac.idAmenazaControl = ac.idAmenazaControl AND ac.idControl = c.idControl " & _
                           "AND eac.seleccion = 1 AND c.idTipo = tc.idTipo AND tc.idDescripcion = dtc.idDescripcion AND c.idClase = cc.idClase " & _
                           "AND cc.idDescripcion = dcc.idDescripcion ORDER BY c.idControl"
            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)
            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))

            Return dsReturn
        End Function

        ''' <summary>
        ''' idEstudioAmenazaEscenario and tieneControlEscenario are constants, not columns. Every
        ''' row gets 0 and the string 'False', whatever scenario data exists.
        ''' </summary>
        Public Function ConsultarExistenciaAmenazaEnEstudioAmenazaControl(idEstudioAmenaza As Integer, _
                                                                          idEstudioEscenario As Integer) As DsEstudioAmenazaControl _
                                                                          Implements IDaoEstudioAmenazaControl.ConsultarExistenciaAmenazaEnEstudioAmenazaControl

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim consulta = "SELECT c.idControl, c.descripcionControl,eac.idEstudioAmenazaControl, eac.idEstudioAmenaza, eac.idAmenazaControl, dmcc.texto as claseControl, dmtc.texto as tipoControl, c.idTipo, " & _
                            "cc.valorClase, 0 as idEstudioAmenazaEscenario, 'False' as tieneControlEscenario FROM Control c, AmenazaControl ac, EstudioAmenazaControl eac, " & _
                            "DescripcionModificada dmcc, DescripcionModificada dmtc, TipoControl tc, ClaseControl cc " & _
                            "WHERE eac.idEstudioAmenaza = @idEstudioAmenaza AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                            "AND eac.idEstudioEscenario = @idEstudioEscenario AND ac.idControl = c.idControl AND c.idTipo = tc.idTipo " & _
                            "AND tc.idDescripcion = dmtc.idDescripcion AND c.idClase = cc.idClase AND cc.idDescripcion = dmcc.idDescripcion ORDER BY c.idControl"
            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(1) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            oParameters(1) = New CmdParameter("@idEstudioEscenario", idEstudioEscenario)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn
        End Function

        ''' <summary>
        ''' Removes every relation row of the study threat, selected or not. Use
        ''' ActulizarRelacionesDeAmenazaConControlesEnFalso instead when the rows and their cost
        ''' data must survive.
        ''' </summary>
        Public Sub EliminarRelacionesDeAmenazaConControles(idEstudioAmenaza As Integer, db As IDataBase) _
        Implements IDaoEstudioAmenazaControl.EliminarRelacionesDeAmenazaConControles
            Dim consulta = "DELETE FROM EstudioAmenazaControl WHERE idEstudioAmenaza = @idEstudioAmenaza "

            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            db.ExecuteCommand(consulta, CommandType.Text, oParameters)
        End Sub

        ''' <summary>
        ''' Keeps the relation rows and only sets seleccion to 0. Afterwards, the lookups that
        ''' filter on seleccion = 1 return no controls for this study threat, while the unfiltered
        ''' lookups still return them.
        ''' </summary>
        Public Sub ActulizarRelacionesDeAmenazaConControlesEnFalso(idEstudioAmenaza As Integer, db As IDataBase) _
        Implements IDaoEstudioAmenazaControl.ActulizarRelacionesDeAmenazaConControlesEnFalso

            Dim consulta = "UPDATE EstudioAmenazaControl SET seleccion = @seleccion WHERE idEstudioAmenaza = @idEstudioAmenaza"
            Dim oParameters(1) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)
            ' False is sent as a Boolean and stored as 0 in the bit column that the seleccion = 1
            ' filters compare against.
            oParameters(1) = New CmdParameter("@seleccion", False)

            db.ExecuteCommand(consulta, CommandType.Text, oParameters)
        End Sub


        Public Function ConsultarControlesDeAmenazaPorIdEstudioAmenazaConDb(idEstudioAmenaza As Integer, db As IDataBase) As DsEstudioAmenazaControl _
        Implements IDaoEstudioAmenazaControl.ConsultarControlesDeAmenazaPorIdEstudioAmenazaConDb

            ' Same query as ConsultarControlesDeAmenazaPorIdEstudioAmenaza, but it runs on the db
            ' supplied by the caller instead of one obtained from the locator.
            Dim consulta = "SELECT eac.idEstudioAmenaza, eac.idAmenazaControl, ac.idControl FROM EstudioAmenazaControl eac, AmenazaControl ac " & _
                            "WHERE eac.idEstudioAmenaza = @idEstudioAmenaza AND eac.idAmenazaControl = ac.idAmenazaControl"

            Dim dsReturn As New DsEstudioAmenazaControl
            Dim ds As New DataSet
            Dim oParameters(0) As CmdParameter
            oParameters(0) = New CmdParameter("@idEstudioAmenaza", idEstudioAmenaza)

            db.ExecuteQuery(ds, consulta, CommandType.Text, oParameters)

            dsReturn.TblEstudioAmenazaControl.Merge(ds.Tables(0))
            Return dsReturn

        End Function


#End Region

    End Class

End Namespace
