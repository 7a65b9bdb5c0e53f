' Serves the consolidated residual-risk views by process type, working down from company to area,
' then risk category, then single threats, plus loss ranges and risk levels per area. Every method
' follows the same four steps: get the database service from LocalizadorAccesoDatos, build one
' parameterized SQL text query, run it into an untyped DataSet, and merge that DataSet's first
' table into a new typed dataset that it returns. The class keeps no state between calls, so the
' methods can be called in any order. Methods that take a typed dataset read only its first row,
' as a carrier for filter values.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Namespace ConsolidadoRiesgoResidual

    ''' <summary>
    ''' Has no fields, so an instance carries nothing between calls; each method builds its own
    ''' service reference, parameter array and result datasets.
    ''' </summary>
    Public Class DaoConsolidadoRRTipoProcesoArea
        Implements Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRTipoProcesoArea

        ''' <summary>
        ''' Returns one row per area for the company and process type. Each row holds the distinct
        ''' count of selected threats that have a control, and the two-decimal averages of existing
        ''' protection and residual risk from the area monitoring rows of studies whose monitoring
        ''' row has state 3.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsAreaOrganizacional Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea
            ' The service is looked up anew on every call rather than held in a field, which keeps
            ' each method independent of the others.
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsAreaOrganizacional
            Dim dsOAux As DataSet
            Dim parms() As CmdParameter
            ' The tables are joined in the WHERE clause, so one threat can appear in several
            ' joined rows, for example once per monitoring row of its area; COUNT(DISTINCT) still
            ' counts it once per area. CONVERT to Float comes before AVG because SQL Server
            ' averages integer columns in integer arithmetic: if the column holds integers, 1 and
            ' 2 would average to 1, while as floats they give 1.5, which ROUND(...,2) keeps as
            ' 1.5.
            consulta = "SELECT emp.idEmpresa, ao.idArea, ao.nombreArea, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
                       "ROUND(AVG(CONVERT(Float,eam.proteccionExistenteMonitoreo)),2) as porcentajePE, " & _
                       "ROUND(AVG(CONVERT(Float,eam.riesgoResidualMonitoreo)),2) as porcentajeRR " & _
                       "FROM Empresa emp, Estudio e, AreaOrganizacional ao, EstudioArea eao, " & _
                       "EstudioAmenaza ea, Amenaza a, EstudioAreaMonitoreo eam, " & _
                       "Monitoreo m,  EstudioAmenazaArea eaa  " & _
                       "WHERE emp.idEmpresa = @idEmpresa " & _
                       "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                       "AND m.estadoMonitoreo = 3 " & _
                       "AND emp.idEmpresa = e.idEmpresa AND emp.idEmpresa = ea.idEmpresa " & _
                       "AND ea.idAmenaza = a.idAmenaza " & _
                       "AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio " & _
                       "AND ea.seleccion = 1 AND ea.tieneControl = 1 " & _
                       "AND eao.idArea = ao.idArea AND eao.idEstudioArea = eam.idEstudioArea " & _
                       "AND e.idEstudio = m.idEstudio " & _
                       "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                       "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                       "GROUP BY emp.idEmpresa, ao.idArea, ao.nombreArea"
            ' A new typed dataset on each call, so a returned result never shares rows with one
            ' from an earlier call.
            ds = New DsAreaOrganizacional
            dsOAux = New DataSet
            ' ReDim sets the upper bound, not the count: parms(1) gives two slots, one for each @
            ' placeholder in consulta, and each name string must match its placeholder exactly.
            ReDim parms(1)
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parms(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            ' Only Tables(0) of dsOAux is read after this call, and it holds the result of this
            ' single SELECT.
            bd.ExecuteQuery(dsOAux, consulta, CommandType.Text, parms)
            ' Merge matches columns by name, so the aliases idArea, nombreArea, TotalAmenazas,
            ' porcentajePE and porcentajeRR decide which columns of TblAreaOrganizacional receive
            ' the values; renaming an alias in the SQL moves the value to another column.
            ds.TblAreaOrganizacional.Merge(dsOAux.Tables(0))
            Return ds
        End Function




        ''' <summary>
        ''' Narrows the per-area view to one area and regroups it by risk category. Each row covers
        ''' one category selected in the study (seleccionCategoria = 1) and holds the distinct
        ''' threat count and the two-decimal averages, taken from the category monitoring table ecm
        ''' rather than the area monitoring table eam.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsRiesgoAmenazaEstudio
            Dim dsOAux As DataSet
            Dim parms() As CmdParameter
            ' The chain EstudioArea, AreaCategoria, EstudioCategoria, RiesgoAmenazaEstudio,
            ' RiesgoAmenaza ties a category to the threats it covers. The condition ra.idAmenaza =
            ' a.idAmenaza keeps only threats linked to that category, so a threat with risks in
            ' two categories is counted once in each category's row.
            consulta = "SELECT emp.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
                        "ROUND(AVG(CONVERT(Float,ecm.proteccionExistenteMonitoreo)),2) as porcentajePE, " & _
                        "ROUND(AVG(CONVERT(Float,ecm.riesgoResidualMonitoreo)),2) as porcentajeRR " & _
                        "FROM Empresa emp, Estudio e, AreaOrganizacional ao, EstudioArea eao, " & _
                        "EstudioAmenaza ea, Amenaza a, EstudioAreaMonitoreo eam, " & _
                        "Monitoreo m, EstudioAmenazaArea eaa, AreaCategoria ac, EstudioCategoria ec, " & _
                        "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, CategoriaRiesgo cr, " & _
                        "EstudioCategoriaMonitoreo ecm " & _
                        "WHERE emp.idEmpresa = @idEmpresa " & _
                        "AND ao.idArea = @idArea " & _
                        "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                        "AND m.estadoMonitoreo = 3 " & _
                        "AND emp.idEmpresa = e.idEmpresa AND emp.idEmpresa = ea.idEmpresa " & _
                        "AND ea.idAmenaza = a.idAmenaza " & _
                        "AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio " & _
                        "AND ea.seleccion = 1 AND ea.tieneControl = 1 " & _
                        "AND eao.idArea = ao.idArea AND eao.idEstudioArea = eam.idEstudioArea " & _
                        "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                        "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                        "AND eao.idEstudioArea = ac.idEstudioArea " & _
                        "AND ac.idEstudioCategoria = ec.idEstudioCategoria " & _
                        "AND ec.seleccionCategoria = 1 " & _
                        "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                        "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                        "AND ra.idAmenaza = a.idAmenaza " & _
                        "AND ec.idEstudioCategoria = ecm.idEstudioCategoria " & _
                        "AND m.idEstudio = e.idEstudio AND ec.idEstudio = eao.idEstudio " & _
                        "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                        "GROUP BY emp.idEmpresa,  cr.idCategoriaRiesgo, cr.descripcionCategoria"
            ' The input dataset is not filled or returned; the result goes into this separate
            ' instance.
            ds = New DsRiesgoAmenazaEstudio
            dsOAux = New DataSet
            ' Three slots, all read from row 0 of the caller's TblRiesgoAmenazaEstudio; other rows
            ' are ignored. An empty input table makes this indexing fail before any query runs.
            ' Typed-row properties throw when their column is DBNull, so idEmpresa, idArea and
            ' idTipoMacroproceso must all be set in that row.
            ReDim parms(2)
            parms(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
            parms(1) = New CmdParameter("@idArea", datosConsulta.TblRiesgoAmenazaEstudio(0).idArea)
            parms(2) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso)
            bd.ExecuteQuery(dsOAux, consulta, CommandType.Text, parms)
            ds.TblRiesgoAmenazaEstudio.Merge(dsOAux.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Gives the threat-level rows for one area and one risk category. It returns each matching
        ''' threat with its own protection and residual values from EstudioAmenaza, rounded to two
        ''' decimals but not averaged, sorted by threat id.
        ''' </summary>
        Public Function ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoriaPorTipoProceso(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoriaPorTipoProceso
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsRiesgoAmenazaEstudio
            Dim dsoAux As DataSet
            Dim parms() As CmdParameter
            ' There is no GROUP BY or DISTINCT, so the join can return one threat several times,
            ' for example once per study of the process type or once per matching risk row.
            ' Sorting by a.idAmenaza places such repeats next to each other.
            consulta = "SELECT  emp.idEmpresa, e.idEstudio, a.idAmenaza, a.descripcionAmenaza, " & _
                      "ROUND(CONVERT(Float,ea.proteccionExistenteMonitoreo),2) as porcentajePE, " & _
                      "ROUND(CONVERT(Float,ea.riesgoResidualMonitoreo),2) as porcentajeRR " & _
                      "FROM Empresa emp, Estudio e, AreaOrganizacional ao, EstudioArea eao, " & _
                      "EstudioAmenaza ea, Amenaza a, Monitoreo m, EstudioAmenazaArea eaa, " & _
                      "AreaCategoria ac, EstudioCategoria ec, RiesgoAmenazaEstudio rae, " & _
                      "RiesgoAmenaza ra, CategoriaRiesgo cr " & _
                      "WHERE emp.idEmpresa = @idEmpresa AND ao.idArea = @idArea " & _
                      "AND cr.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                      "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                      "AND m.estadoMonitoreo = 3 " & _
                      "AND emp.idEmpresa = e.idEmpresa AND emp.idEmpresa = ea.idEmpresa " & _
                      "AND ea.idAmenaza = a.idAmenaza " & _
                      "AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio " & _
                      "AND ea.seleccion = 1 AND ea.tieneControl = 1 " & _
                      "AND eao.idArea = ao.idArea " & _
                      "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                      "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                      "AND eao.idEstudioArea = ac.idEstudioArea " & _
                      "AND ac.idEstudioCategoria = ec.idEstudioCategoria " & _
                      "AND ec.seleccionCategoria = 1 " & _
                      "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                      "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                      "AND ra.idAmenaza = a.idAmenaza " & _
                      "AND ea.idAmenaza = ra.idAmenaza " & _
                      "AND ec.idEstudio = eao.idEstudio AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                      "AND ea.idAmenaza = a.idAmenaza AND m.idEstudio = e.idEstudio " & _
                      "ORDER BY a.idAmenaza"
            ds = New DsRiesgoAmenazaEstudio
            dsoAux = New DataSet
            ' Four slots, read from row 0 of the input table. idCategoriaRiesgo is the filter
            ' added to those of the category-level query, and it must be set in that row along
            ' with the other three.
            ReDim parms(3)
            parms(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
            parms(1) = New CmdParameter("@idArea", datosConsulta.TblRiesgoAmenazaEstudio(0).idArea)
            parms(2) = New CmdParameter("@idCategoriaRiesgo", datosConsulta.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo)
            parms(3) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso)
            bd.ExecuteQuery(dsoAux, consulta, CommandType.Text, parms)
            ds.TblRiesgoAmenazaEstudio.Merge(dsoAux.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Lists every monitored study row of one threat for the company and process type, sorted
        ''' by existing protection ascending. Row 0 of the result therefore holds the lowest
        ''' protection value. If no row comes back, the threat has no row with a control in a study
        ''' whose monitoring has state 3.
        ''' </summary>
        Public Function ConsultarPeorCasoProteccionExistentePorAmenaza(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer, ByVal idAmenaza As Integer) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarPeorCasoProteccionExistentePorAmenaza
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsRiesgoAmenazaEstudio
            Dim dsoAux As DataSet
            Dim parms() As CmdParameter
            ' Only three tables are joined, so this query applies no area, selection or category
            ' filter. ORDER BY names the raw column rather than the converted alias, and the
            ' values are not rounded here.
            consulta = "SELECT ea.idAmenaza, CONVERT(Float,ea.proteccionExistenteMonitoreo) as porcentajePE, " & _
                       "CONVERT(Float,ea.riesgoResidualMonitoreo) as porcentajeRR FROM EstudioAmenaza ea, " & _
                       "Estudio e, Monitoreo m " & _
                       "WHERE ea.idEmpresa = @idEmpresa AND ea.idAmenaza = @idAmenaza " & _
                       "AND e.idTipoMacroproceso = @idTipoMacroproceso AND ea.tieneControl = 1 " & _
                       "AND m.estadoMonitoreo = 3 AND e.idEstudio = ea.idEstudio AND e.idEstudio = m.idEstudio " & _
                       "ORDER BY proteccionExistenteMonitoreo ASC"
            ds = New DsRiesgoAmenazaEstudio
            dsoAux = New DataSet
            ' Three slots; their order in the array differs from the order of the method
            ' arguments, but each one is paired with its placeholder by name.
            ReDim parms(2)
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parms(1) = New CmdParameter("@idAmenaza", idAmenaza)
            parms(2) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            bd.ExecuteQuery(dsoAux, consulta, CommandType.Text, parms)
            ds.TblRiesgoAmenazaEstudio.Merge(dsoAux.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Returns, per area, the distinct count of threats with tieneControl = 1 for the company
        ''' and process type. It applies no seleccion filter and computes no averages, and its rows
        ''' go into TblRangoPerdidaPerfil instead of the area table.
        ''' </summary>
        Public Function ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorTipoProcesoArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorTipoProcesoArea
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsRangoPeridaPerfil
            Dim dsoAux As DataSet
            Dim parms() As CmdParameter
            ' Monitoring is reached through eam.idMonitoreo = m.idMonitoreo, so a threat counts
            ' only if its area's own monitoring row has state 3, whereas the first method joins
            ' Monitoreo by study id alone. Areas are tied to the company through ao.idEmpresa.
            consulta = "SELECT emp.idEmpresa, ao.idArea, ao.nombreArea, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas " & _
                       "FROM AreaOrganizacional ao, Empresa emp, Estudio e, EstudioArea eao, " & _
                       "EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenaza ea, EstudioAmenazaArea eaa " & _
                       "WHERE emp.idEmpresa = @idEmpresa AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                       "AND m.estadoMonitoreo = 3 AND emp.idEmpresa = ao.idEmpresa AND e.idEmpresa = ao.idEmpresa " & _
                       "AND eao.idEstudio = e.idEstudio AND eao.idArea = ao.idArea AND eao.idEstudioArea = eam.idEstudioArea " & _
                       "AND eam.idMonitoreo = m.idMonitoreo " & _
                       "AND eao.idEstudioArea = eaa.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                       "AND ea.tieneControl = 1 " & _
                       "GROUP BY emp.idEmpresa, ao.idArea, ao.nombreArea"
            ds = New DsRangoPeridaPerfil
            dsoAux = New DataSet
            ReDim parms(1)
            parms(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parms(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            bd.ExecuteQuery(dsoAux, consulta, CommandType.Text, parms)
            ds.TblRangoPerdidaPerfil.Merge(dsoAux.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Lists each distinct threat, with its description, that has a control and a protection
        ''' assigned at monitoring in the given area and process type. The company follows from the
        ''' area through ao.idEmpresa, so no company id is passed.
        ''' </summary>
        Public Function ConsultarAmenazasAsociadasAAreaPorTipoProceso(ByVal idArea As Integer, ByVal idTipoMacroproceso As Integer) As DsEstudioAmenazaArea Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarAmenazasAsociadasAAreaPorTipoProceso
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsEstudioAmenazaArea
            Dim dsoAux As DataSet
            Dim parms() As CmdParameter
            ' DISTINCT collapses repeats from several studies or monitoring rows into one row per
            ' threat. The IS NOT NULL condition drops threats with no monitoring protection; this
            ' matches the level queries below, whose equality join on that column also excludes
            ' such rows.
            consulta = "SELECT DISTINCT ea.idAmenaza, a.descripcionAmenaza FROM AreaOrganizacional ao, Empresa emp, Estudio e, EstudioArea eao, " & _
                        "EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenaza ea, EstudioAmenazaArea eaa, Amenaza a " & _
                        "WHERE ao.idArea = @idArea AND e.idTipoMacroproceso = @idTipoMacroproceso AND m.estadoMonitoreo = 3 " & _
                        "AND emp.idEmpresa = ao.idEmpresa AND e.idEmpresa = ao.idEmpresa AND eao.idEstudio = e.idEstudio " & _
                        "AND eao.idArea = ao.idArea AND eao.idEstudioArea = eam.idEstudioArea AND eam.idMonitoreo = m.idMonitoreo " & _
                        "AND eao.idEstudioArea = eaa.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.tieneControl = 1 " & _
                        "AND ea.idAmenaza = a.idAmenaza AND ea.idProteccionEmpresaMonitoreo IS NOT NULL "
            ds = New DsEstudioAmenazaArea
            dsoAux = New DataSet
            ReDim parms(1)
            parms(0) = New CmdParameter("@idArea", idArea)
            parms(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            bd.ExecuteQuery(dsoAux, consulta, CommandType.Text, parms)
            ds.TblEstudioAmenazaArea.Merge(dsoAux.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' For one area and one risk level, returns each threat's loss range (idRango,
        ''' valorInicial, valorFinal) with the level id and color. The level comes from the
        ''' protection assigned at monitoring, and the range comes from ea.idRangoDDControles.
        ''' </summary>
        Public Function ConsultarRangosDePerdidaPorAreaAndNivelPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarRangosDePerdidaPorAreaAndNivelPorTipoProceso
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsRangoPerdidaEstudio
            Dim dsoAux As DataSet
            Dim parms() As CmdParameter
            ' The level is reached in three hops: ea.idProteccionEmpresaMonitoreo, then
            ' ProtExistenteRiesgoResidualEmpresa, then ProtExistenteRiesgoResidual.idNivel into
            ' NivelRiesgo. Sorting by threat and then by valorInicial ascending keeps each
            ' threat's ranges together from the lowest start; ranges starting at 0 and 1000 for
            ' the same threat come out in that order.
            consulta = "SELECT DISTINCT a.idAmenaza, rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.idNivel, nr.colorNivel " & _
                        "FROM AreaOrganizacional ao, Empresa emp, Estudio e, " & _
                        "EstudioArea eao, EstudioAreaMonitoreo eam, Monitoreo m, EstudioAmenaza ea, Amenaza a, " & _
                        "ProtExistenteRiesgoResidual pe, EstudioAmenazaArea eaa, ProtExistenteRiesgoResidualEmpresa pee, " & _
                        "NivelRiesgo nr, RangoPerdidaEmpresa rpe WHERE emp.idEmpresa = @idEmpresa AND " & _
                        "m.estadoMonitoreo = 3 AND ao.idArea = @idArea AND nr.idNivel = @idNivel AND " & _
                        "e.idTipoMacroproceso = @idTipoMacroproceso AND " & _
                        "emp.idEmpresa = ao.idEmpresa AND e.idEmpresa = ao.idEmpresa AND " & _
                        "eao.idEstudio = e.idEstudio AND eao.idArea = ao.idArea AND " & _
                        "eao.idEstudioArea = eam.idEstudioArea AND e.idEstudio = m.idEstudio AND " & _
                        "eao.idEstudioArea = eaa.idEstudioArea AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                        "AND a.idAmenaza = ea.idAmenaza AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
                        "AND pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel " & _
                        "AND ea.idRangoDDControles = rpe.idRango " & _
                        "ORDER By a.idAmenaza, rpe.valorInicial asc"
            ds = New DsRangoPerdidaEstudio
            dsoAux = New DataSet
            ReDim parms(3)
            ' The four filter values come only from row 0 of TblRangoPerdidaEstudio, so the caller
            ' fills one row and passes it in.
            parms(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaEstudio(0).idEmpresa)
            parms(1) = New CmdParameter("@idArea", datosConsulta.TblRangoPerdidaEstudio(0).idArea)
            parms(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaEstudio(0).idNivel)
            parms(3) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRangoPerdidaEstudio(0).idTipoMacroproceso)
            bd.ExecuteQuery(dsoAux, consulta, CommandType.Text, parms)
            ds.TblRangoPerdidaEstudio.Merge(dsoAux.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Returns the distinct threats of one area whose monitored protection maps to the given
        ''' level and whose controls loss range equals the given range id. It has the same filters
        ''' as the range query plus one range and the control flag.
        ''' </summary>
        Public Function ConsultarDatosDeAmenazaPorAreaNivelAndRangoPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarDatosDeAmenazaPorAreaNivelAndRangoPorTipoProceso
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsRangoPeridaPerfil
            Dim dsoAux As DataSet
            Dim parms() As CmdParameter
            ' Uses the same protection-to-level chain as the range query, but fixes rpe.idRango
            ' and requires tieneControl = 1. DISTINCT gives one row per threat however many
            ' studies or monitoring rows match.
            consulta = "SELECT DISTINCT ea.idAmenaza, a.descripcionAmenaza " & _
                       "FROM AreaOrganizacional ao, Empresa emp, Estudio e, " & _
                       "EstudioArea eao, EstudioAreaMonitoreo eam, Monitoreo m, " & _
                       "EstudioAmenaza ea, EstudioAmenazaArea eaa, Amenaza a, " & _
                       "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, " & _
                       "NivelRiesgo nr, RangoPerdidaEmpresa rpe WHERE ao.idArea = @idArea " & _
                       "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                       "AND m.estadoMonitoreo = 3 AND nr.idNivel = @idNivel AND rpe.idRango = @idRango " & _
                       "AND emp.idEmpresa = ao.idEmpresa AND e.idEmpresa = ao.idEmpresa " & _
                       "AND eao.idEstudio = e.idEstudio " & _
                       "AND eao.idArea = ao.idArea " & _
                       "AND eao.idEstudioArea = eam.idEstudioArea " & _
                       "AND eam.idMonitoreo = m.idMonitoreo " & _
                       "AND eao.idEstudioArea = eaa.idEstudioArea " & _
                       "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                       "AND ea.tieneControl = 1 AND ea.idAmenaza = a.idAmenaza " & _
                       "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
                       "AND pee.idProteccion = pe.idProteccion " & _
                       "AND pe.idNivel = nr.idNivel AND ea.idRangoDDControles = rpe.idRango"
            ds = New DsRangoPeridaPerfil
            dsoAux = New DataSet
            ' Five slots, filled from row 0 of TblRangoPerdidaPerfil; idRango must be set there
            ' along with idArea, idNivel and idTipoMacroproceso.
            ReDim parms(4)
            parms(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaPerfil(0).idEmpresa)
            parms(1) = New CmdParameter("@idArea", datosConsulta.TblRangoPerdidaPerfil(0).idArea)
            parms(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaPerfil(0).idNivel)
            parms(3) = New CmdParameter("@idRango", datosConsulta.TblRangoPerdidaPerfil(0).idRango)
            parms(4) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRangoPerdidaPerfil(0).idTipoMacroproceso)
            bd.ExecuteQuery(dsoAux, consulta, CommandType.Text, parms)
            ds.TblRangoPerdidaPerfil.Merge(dsoAux.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' For one threat in one area and process type, returns each study occurrence in a study
        ''' whose monitoring has state 3, with its risk level id and color. Rows are sorted by level
        ''' id ascending, so row 0 has the lowest id.
        ''' </summary>
        Public Function ConsultarNivelRiesgoPorAmenazaAndAreaAndTipoProceso(ByVal idAmenaza As Integer, ByVal idArea As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoArea.ConsultarNivelRiesgoPorAmenazaAndAreaAndTipoProceso
            Dim bd As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim consulta As String
            Dim ds As DsRangoPeridaPerfil
            Dim dsAux As DataSet
            Dim parms() As CmdParameter
            ' The area filter runs through EstudioAmenazaArea into EstudioArea, and ea.idEmpresa =
            ' ao.idEmpresa limits the threat rows to the area's company. idEstudioAmenaza is
            ' selected so that rows from different studies stay distinguishable.
            consulta = "SELECT ea.idEstudioAmenaza, ea.idAmenaza, nr.idNivel, nr.colorNivel " & _
                       "From EstudioAmenaza ea, NivelRiesgo nr, " & _
                       "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee," & _
                       "EstudioArea eao, AreaOrganizacional ao, Estudio e, " & _
                       "Monitoreo m, EstudioAmenazaArea eaa, Amenaza a WHERE ea.idAmenaza = @idAmenaza " & _
                       "AND ao.idArea = @idArea " & _
                       "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                       "AND ea.idEmpresa = ao.idEmpresa " & _
                       "AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
                       "AND pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel " & _
                       "AND ea.idEstudio = e.idEstudio " & _
                       "AND e.idEstudio = m.idEstudio " & _
                       "AND m.estadoMonitoreo = 3 " & _
                       "AND ea.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                       "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                       "AND eao.idArea = ao.idArea " & _
                       "AND ea.idAmenaza = a.idAmenaza " & _
                       "ORDER BY nr.idNivel ASC"
            ds = New DsRangoPeridaPerfil
            dsAux = New DataSet
            ReDim parms(2)
            parms(0) = New CmdParameter("@idAmenaza", idAmenaza)
            parms(1) = New CmdParameter("@idArea", idArea)
            parms(2) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)
            bd.ExecuteQuery(dsAux, consulta, CommandType.Text, parms)
            ' Merge matches the selected columns idEstudioAmenaza, idAmenaza, idNivel and
            ' colorNivel to TblRangoPerdidaPerfil by name.
            ds.TblRangoPerdidaPerfil.Merge(dsAux.Tables(0))
            Return ds
        End Function

    End Class

End Namespace
