' Runs the queries behind a consolidated residual-risk report by process (study). Each method
' fetches the database service from LocalizadorAccesoDatos, runs one fixed parameterized SQL text
' query, and merges the first result table into a new typed dataset that it returns. No state is
' kept between calls. Every query is restricted to monitorings with estadoMonitoreo = 3 and to
' study threats with seleccion = 1 and tieneControl = 1. The queries go from per-study totals for
' a company, down to categories of one study and then single threats, plus threat counts by risk
' level and by loss range.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConsolidadoRiesgoResidual
    Public Class DaoConsolidadoRRProceso
        Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso


        ''' <summary>
        ''' Returns one row per study of the company that has at least one monitoring in state 3.
        ''' Each row holds its distinct threat count and the mean existing-protection and
        ''' residual-risk values, rounded to two decimals. The join on Monitoreo repeats every
        ''' threat row once per matching monitoring of the study. Within a study group all rows are
        ''' repeated equally, so COUNT DISTINCT and the averages are unchanged.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProceso(ByVal idEmpresa As Integer) As LogicaNegocio.DsEstudio Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso.ConsultarConsolidadoRiesgoResidualGeneralPorProceso
            ' The service is looked up again on every call. CType throws InvalidCastException if
            ' the registered service does not implement IDataBase.
            Dim baseDeDatos As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            ' The values are converted to Float before AVG. Otherwise integer columns would be
            ' averaged as integers: 50 and 75 give 62.5 here, not 62. The tab before porcentajeRR
            ' is only whitespace in SQL, so the column alias is still porcentajeRR.
            Dim sql As String = "SELECT emp.idEmpresa, e.idEstudio, e.nombreEstudio, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, ROUND(AVG(CONVERT(Float,ea.proteccionExistenteMonitoreo)),2) as porcentajePE, ROUND(AVG(CONVERT(Float,ea.riesgoResidualMonitoreo)),2) as" & vbTab & "porcentajeRR FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a WHERE emp.idEmpresa = @idEmpresa AND m.estadoMonitoreo = 3 AND emp.idEmpresa = e.idEmpresa AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND m.idEstudio = e.idEstudio GROUP BY emp.idEmpresa, e.idEstudio, e.nombreEstudio"
            Dim respuesta As New LogicaNegocio.DsEstudio
            Dim ds As New Data.DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' The company id travels as a parameter, not as text in the SQL. The SQL text is
            ' constant for every call.
            baseDeDatos.ExecuteQuery(ds, sql, CommandType.Text, params)
            ' Tables(0) requires ExecuteQuery to have filled at least one table into ds. Merge
            ' matches columns by name, so the aliases in the SELECT must match the column names of
            ' TblEstudio.
            respuesta.TblEstudio.Merge(ds.Tables(0))
            Return respuesta
        End Function

        ''' <summary>
        ''' Returns one row per selected category (seleccionCategoria = 1) of one study, with
        ''' distinct threat count and averaged threat-level protection and residual values. Threats
        ''' are tied to a category only through the EXISTS clause. It keeps a threat only if
        ''' RiesgoAmenaza and RiesgoAmenazaEstudio link it to the category's
        ''' EstudioCategoriaMonitoreo row. A category with no such threat produces no row.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As LogicaNegocio.DsRiesgoAmenazaEstudio Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria
            Dim baseDeDatos As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            ' The averages come from EstudioAmenaza values of the linked threats, not from the
            ' category's own proteccionExistenteMonitoreo and riesgoResidualMonitoreo columns.
            ' Those columns appear only in GROUP BY.
            Dim sql As String = "SELECT emp.idEmpresa, ec.idEstudioCategoria, cr.idCategoriaRiesgo, cr.descripcionCategoria, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, ROUND(AVG(CONVERT(Float,ea.proteccionExistenteMonitoreo)),2) as porcentajePE, ROUND(AVG(CONVERT(Float,ea.riesgoResidualMonitoreo)),2) as" & vbTab & "porcentajeRR  FROM Empresa emp, Estudio e, CategoriaRiesgo cr, EstudioCategoria ec, Amenaza a, EstudioAmenaza ea, Monitoreo m, EstudioCategoriaMonitoreo ecm WHERE emp.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND m.estadoMonitoreo = 3 AND emp.idEmpresa = e.idEmpresa AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND ec.idEstudio = e.idEstudio AND ec.seleccionCategoria = 1 AND m.idEstudio = e.idEstudio AND ecm.idEstudioCategoria = ec.idEstudioCategoria AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND EXISTS (SELECT 1 FROM RiesgoAmenazaEstudio rae, RiesgoAmenaza ra WHERE rae.idEstudioCategoria = ecm.idEstudioCAtegoria AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ra.idAmenaza = a.idAmenaza) GROUP BY emp.idEmpresa, ec.idEstudioCategoria, cr.idCategoriaRiesgo, cr.descripcionCategoria, ec.proteccionExistenteMonitoreo," & vbTab & "ec.riesgoResidualMonitoreo"
            Dim respuesta As New LogicaNegocio.DsRiesgoAmenazaEstudio
            Dim ds As New Data.DataSet
            ' A VB array bound of 1 gives two slots, one per SQL parameter.
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            baseDeDatos.ExecuteQuery(ds, sql, CommandType.Text, params)
            respuesta.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))
            Return respuesta
        End Function

        ''' <summary>
        ''' Lists threats, without aggregation, of one study and one risk category, each with its
        ''' own rounded protection and residual values. Company filtering is done on ea.idEmpresa
        ''' alone, without joining Empresa. There is no GROUP BY or DISTINCT. A threat therefore
        ''' appears once per combination of matching monitoring and RiesgoAmenazaEstudio link to the
        ''' category.
        ''' </summary>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As LogicaNegocio.DsRiesgoAmenazaEstudio Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza
            Dim baseDeDatos As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            Dim sql As String = "SELECT e.idEmpresa, a.idAmenaza, a.descripcionAmenaza, ROUND(CONVERT(Float,ea.proteccionExistenteMonitoreo),2) as porcentajePE, ROUND(CONVERT(Float,ea.riesgoResidualMonitoreo),2) as porcentajeRR FROM Estudio e, CategoriaRiesgo cr, EstudioCategoria ec, Amenaza a, EstudioAmenaza ea, Monitoreo m, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra WHERE ea.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND cr.idCategoriaRiesgo = @idCategoriaRiesgo AND m.estadoMonitoreo = 3 AND ea.idAmenaza = a.idAmenaza AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND ec.idEstudio = e.idEstudio AND ec.seleccionCategoria = 1 AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ra.idAmenaza = a.idAmenaza AND ea.idAmenaza = a.idAmenaza AND m.idEstudio = e.idEstudio AND rae.idEstudioCategoria = ec.idEstudioCategoria"
            Dim respuesta As New LogicaNegocio.DsRiesgoAmenazaEstudio
            Dim ds As New Data.DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            params(2) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            baseDeDatos.ExecuteQuery(ds, sql, CommandType.Text, params)
            respuesta.TblRiesgoAmenazaEstudio.Merge(ds.Tables(0))
            Return respuesta
        End Function

        ''' <summary>
        ''' Takes every filter value (company, study, level, range) from the first row of
        ''' TblRangoPerdidaPerfil and ignores any further rows. It returns the id and description of
        ''' each threat in the study whose monitored protection falls in level idNivel and whose
        ''' idRangoDDControles equals idRango.
        ''' </summary>
        Public Function ConsultarDatosDeAmenazaPorRangoDePerdida(ByVal datosConsulta As LogicaNegocio.DsRangoPeridaPerfil) As LogicaNegocio.DsRangoPeridaPerfil Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso.ConsultarDatosDeAmenazaPorRangoDePerdida
            Dim baseDeDatos As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            Dim sql As String = "SELECT a.idAmenaza, a.descripcionAmenaza FROM Empresa emp, Estudio e, EstudioAmenaza ea, RangoPerdidaEmpresa rpe, NivelRiesgo nr, Amenaza a, Monitoreo m, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee WHERE emp.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND nr.idNivel = @idNivel AND rpe.idRango = @idRango AND m.estadoMonitoreo = 3 AND emp.idEmpresa = e.idEmpresa AND e.idEstudio = m.idEstudio AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel AND ea.idRangoDDControles = rpe.idRango"
            Dim respuesta As New LogicaNegocio.DsRangoPeridaPerfil
            Dim ds As New Data.DataSet
            ' Bound 3 gives four parameters. The names must match the @ placeholders in the SQL
            ' above.
            Dim params(3) As CmdParameter
            ' An empty input table makes the row index fail. A DBNull in one of these typed
            ' columns throws when its property is read.
            params(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaPerfil(0).idEmpresa)
            params(1) = New CmdParameter("@idEstudio", datosConsulta.TblRangoPerdidaPerfil(0).idEstudio)
            params(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaPerfil(0).idNivel)
            params(3) = New CmdParameter("@idRango", datosConsulta.TblRangoPerdidaPerfil(0).idRango)
            ' The level is resolved by the chain idProteccionEmpresaMonitoreo →
            ' ProtExistenteRiesgoResidualEmpresa → ProtExistenteRiesgoResidual → NivelRiesgo. A
            ' threat whose protection does not resolve is left out.
            baseDeDatos.ExecuteQuery(ds, sql, CommandType.Text, params)
            respuesta.TblRangoPerdidaPerfil.Merge(ds.Tables(0))
            Return respuesta
        End Function

        ''' <summary>
        ''' Counts distinct threats per risk level of one study and returns each level's color. It
        ''' uses the same protection-to-level chain as the query above. Because all joins are inner
        ''' joins, a level with no threats gets no row rather than a zero.
        ''' </summary>
        Public Function ConsultarTotalAmenazasPorNivelDeUnEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As LogicaNegocio.DsRangoPeridaPerfil Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso.ConsultarTotalAmenazasPorNivelDeUnEstudio
            Dim baseDeDatos As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            Dim sql As String = "SELECT emp.idEmpresa, e.idEstudio, e.nombreEstudio, nr.idNivel, nr.colorNivel, COUNT(DISTINCT ea.idAmenaza) as totalAmenazasPorNivel FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, NivelRiesgo nr WHERE emp.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND m.estadoMonitoreo = 3 AND emp.idEmpresa = e.idEmpresa AND e.idEstudio = m.idEstudio AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel GROUP BY emp.idEmpresa, e.idEstudio, e.nombreEstudio,nr.idNivel, nr.colorNivel"
            Dim respuesta As New LogicaNegocio.DsRangoPeridaPerfil
            Dim ds As New Data.DataSet
            Dim params(1) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            baseDeDatos.ExecuteQuery(ds, sql, CommandType.Text, params)
            respuesta.TblRangoPerdidaPerfil.Merge(ds.Tables(0))
            Return respuesta
        End Function

        ''' <summary>
        ''' Counts distinct threats per study of the company. Unlike the first query, it counts only
        ''' threats whose idProteccionEmpresaMonitoreo resolves through both protection tables. A
        ''' study's total here can therefore be lower than its TotalAmenazas there.
        ''' </summary>
        Public Function ConsultarTotalDeAmenazasDeUnEStudioPorIdEmpresa(ByVal idEmpresa As Integer) As LogicaNegocio.DsRangoPeridaPerfil Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso.ConsultarTotalDeAmenazasDeUnEStudioPorIdEmpresa
            Dim baseDeDatos As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            Dim sql As String = "SELECT emp.idEmpresa, e.idEstudio, e.nombreEstudio, COUNT(DISTINCT ea.idAmenaza) as totalAmenazas FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee WHERE emp.idEmpresa = @idEmpresa AND m.estadoMonitoreo = 3 AND emp.idEmpresa = e.idEmpresa AND e.idEstudio = m.idEstudio AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion GROUP BY emp.idEmpresa, e.idEstudio, e.nombreEstudio"
            Dim respuesta As New LogicaNegocio.DsRangoPeridaPerfil
            Dim ds As New Data.DataSet
            Dim params(0) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            baseDeDatos.ExecuteQuery(ds, sql, CommandType.Text, params)
            respuesta.TblRangoPerdidaPerfil.Merge(ds.Tables(0))
            Return respuesta
        End Function

        ''' <summary>
        ''' Counts distinct threats per loss range for one study and one risk level, returning the
        ''' range bounds valorInicial and valorFinal. The range is taken from ea.idRangoDDControles.
        ''' Ranges with no threats at that level are absent. colorNivel is constant in every group
        ''' because nr is fixed to the single idNivel.
        ''' </summary>
        Public Function ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idNivel As Integer) As LogicaNegocio.DsRangoPeridaPerfil Implements AccesoDatos.ConsolidadoRiesgoResidual.IDaoConsolidadoRRProceso.ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudio
            Dim baseDeDatos As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)
            Dim sql As String = "SELECT rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.colorNivel, COUNT(DISTINCT ea.idAmenaza) AS totalAmenazasPorNivel FROM Empresa emp, Estudio e, EstudioAmenaza ea, RangoPerdidaEmpresa rpe, NivelRiesgo nr, Amenaza a, Monitoreo m, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee WHERE emp.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND m.estadoMonitoreo = 3 AND nr.idNivel = @idNivel AND emp.idEmpresa = e.idEmpresa AND e.idEstudio = m.idEstudio AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND a.idEmpresa = emp.idEmpresa AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel AND ea.idRangoDDControles = rpe.idRango GROUP BY rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.colorNivel"
            Dim respuesta As New LogicaNegocio.DsRangoPeridaPerfil
            Dim ds As New Data.DataSet
            Dim params(2) As CmdParameter
            params(0) = New CmdParameter("@idEmpresa", idEmpresa)
            params(1) = New CmdParameter("@idEstudio", idEstudio)
            params(2) = New CmdParameter("@idNivel", idNivel)
            baseDeDatos.ExecuteQuery(ds, sql, CommandType.Text, params)
            ' The result goes into the same TblRangoPerdidaPerfil table type as the level counts
            ' and per-study totals. Columns not present in this query's SELECT stay empty in the
            ' returned rows.
            respuesta.TblRangoPerdidaPerfil.Merge(ds.Tables(0))
            Return respuesta
        End Function

    End Class
End Namespace
