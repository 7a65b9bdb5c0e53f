' Four read-only queries return inherent-risk figures for one macroprocess type, arranged by
' organizational area. Each method asks LocalizadorAccesoDatos for the IDataBase service and runs
' one parameterized SQL text query into a plain DataSet. It then merges the first table into a
' typed dataset and returns that. The queries share one inner-join chain: area, study area, study
' threat, threat, threat risk, risk-study link, study category, risk category, inherent risk,
' company inherent risk and study. Their parameters narrow step by step: all areas, then the
' categories of one area, then the threats of one area and category, and finally every threat of
' one area with its risk level.
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConsolidadoRiesgoInherente
    ''' <summary>
    ''' The class has no fields, so its methods share no state and can be called in any order.
    ''' </summary>
    Public Class DaoConsolidadoRITipoProcesoArea
        Implements IDaoConsolidadoRITipoProcesoArea

#Region "Public Methods"

        ''' <summary>
        ''' consulta los consolidados de tipo proceso para un  área especifica pasada por parámetro 
        ''' </summary>
        ''' <param name="idTipoProceso">tipo proceso seleccionado en el combo</param>
        ''' <param name="idEmpresa">identificador de la empresa</param>
        ''' <returns>DsAreaOrganizacional</returns>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional Implements IDaoConsolidadoRITipoProcesoArea.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea
            ' The service is requested inside each method, so nothing about the connection is kept
            ' on the class.
            Dim cmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsAreaOrganizacional As New DsAreaOrganizacional
            Dim ds As New DataSet

            ' All joins are comma joins filtered in WHERE, so an area with no threat reaching a
            ' study of the requested type and company has no row at all. One threat can produce
            ' several joined rows, one per risk link and category in the same study (ec.idEstudio
            ' = ea.idEstudio). So the count uses DISTINCT, but the average runs over every row.
            ' Example: threat A with risk 10 appears in two rows and threat B with risk 4 in one.
            ' TotalAmenazas is 2, and valorRiesgoInherente is (10+10+4)/3 = 8. CONVERT to Float
            ' keeps the fractional part of the average so that ROUND(...,0) rounds it: 3.5 becomes
            ' 4.
            cmd.ExecuteQuery(ds, _
                            "SELECT  ao.idArea," & _
                                    "ao.nombreArea,  " & _
                                    "COUNT(DISTINCT a.idAmenaza) AS TotalAmenazas, " & _
                                    "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) AS valorRiesgoInherente, " & _
                                    "e.idTipoMacroproceso " & _
                            "FROM  AreaOrganizacional ao, " & _
                                  "EstudioArea ea, " & _
                                  "EstudioAmenazaArea eaa, " & _
                                  "EstudioAmenaza eam, " & _
                                  "Amenaza a, " & _
                                  "RiesgoAmenaza ra , " & _
                                  "RiesgoAmenazaEstudio rae, " & _
                                  "EstudioCategoria ec, " & _
                                  "CategoriaRiesgo cr, " & _
                                  "RiesgoInherente ri, " & _
                                  "RiesgoInherenteEmpresa rie, " & _
                                  "Estudio e " & _
                            "WHERE(ao.idEmpresa = @idEmpresa) " & _
                              "AND ao.idArea  = ea.idArea " & _
                              "AND ea.idEstudioArea  = eaa.idEstudioArea " & _
                              "AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza " & _
                              "AND eam.idAmenaza  = a.idAmenaza " & _
                              "AND a.idAmenaza  = ra.idAmenaza " & _
                              "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
                              "AND rae.idEstudioCategoria = ec.idEstudioCategoria " & _
                              "AND ec.idEstudio = ea.idEstudio " & _
                              "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                              "AND cr.idEmpresa = ao.idEmpresa " & _
                              "AND eam.idRiesgoInherente = ri.idRiesgo " & _
                              "AND ri.idRiesgo  = rie.idRiesgo " & _
                              "AND rie.idEmpresa = ao.idEmpresa " & _
                              "AND ea.idEstudio = e.idEstudio " & _
                              "AND e.idEmpresa = ao.idEmpresa " & _
                              "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                            "GROUP BY ao.idArea,ao.nombreArea, " & _
                                  "e.idTipoMacroproceso ", _
                            CommandType.Text, _
                            New CmdParameter() { _
                                New CmdParameter("@idEmpresa", idEmpresa), _
                                New CmdParameter("@idTipoMacroproceso", idTipoProceso)})

            ' Merge matches columns by name, so the SQL aliases (TotalAmenazas,
            ' valorRiesgoInherente) must match the typed table's columns. An empty result still
            ' yields an empty table, never Nothing.
            objDsAreaOrganizacional.TblAreaOrganizacional.Merge(ds.Tables(0))
            Return objDsAreaOrganizacional
        End Function

        ''' <summary>
        ''' Metodo que consulta las categorias aociadas a las areas
        ''' </summary>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo Implements IDaoConsolidadoRITipoProcesoArea.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria
            ' The same service lookup as the area query. The result is typed as DsCategoriaRiesgo
            ' instead of DsAreaOrganizacional.
            Dim objCmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsCategoriaRiesgo As New DsCategoriaRiesgo
            Dim ds As New DataSet

            ' This is the area query's join chain plus the filter ao.idArea = @idArea, grouped by
            ' category instead of area, so it returns one row per category found in that area. A
            ' threat reached under two categories is counted in both. The per-category
            ' TotalAmenazas therefore can add up to more than the area's total from the area
            ' query. Example: one threat filed under categories X and Y gives X = 1 and Y = 1,
            ' while the area total is 1.
            objCmd.ExecuteQuery(ds, _
                "SELECT ao.idEmpresa, " & _
                "ao.idArea, " & _
                "ec.idCategoriaRiesgo, " & _
                "cr.descripcionCategoria, " & _
                "COUNT(distinct a.idAmenaza) AS TotalAmenazas, " & _
                "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) AS valorRiesgoInherente " & _
                "FROM  AreaOrganizacional ao, " & _
                "EstudioArea ea, " & _
                "EstudioAmenazaArea eaa, " & _
                "EstudioAmenaza eam, " & _
                "Amenaza a, " & _
                "RiesgoAmenaza ra , " & _
                "RiesgoAmenazaEstudio rae, " & _
                "EstudioCategoria ec, " & _
                "CategoriaRiesgo cr, " & _
                "RiesgoInherente ri, " & _
                "RiesgoInherenteEmpresa rie, " & _
                "Estudio e " & _
                "WHERE(ao.idEmpresa = @idEmpresa) " & _
                "AND ao.idArea  = @idArea " & _
                "AND ao.idArea= ea.idArea " & _
                "AND ea.idEstudioArea  = eaa.idEstudioArea " & _
                "AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza " & _
                "AND eam.idAmenaza  = a.idAmenaza " & _
                "AND a.idAmenaza  = ra.idAmenaza " & _
                "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
                "AND rae.idEstudioCategoria = ec.idEstudioCategoria " & _
                "AND ec.idEstudio = ea.idEstudio " & _
                "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                "AND cr.idEmpresa = ao.idEmpresa " & _
                "AND eam.idRiesgoInherente = ri.idRiesgo " & _
                "AND ri.idRiesgo  = rie.idRiesgo " & _
                "AND rie.idEmpresa = ao.idEmpresa " & _
                "AND ea.idEstudio = e.idEstudio " & _
                "AND e.idEmpresa = ao.idEmpresa " & _
                "AND e.idTipoMacroproceso =@idTipoMacroproceso " & _
                "GROUP BY ao.idEmpresa, ao.idArea, " & _
                "  ec.idCategoriaRiesgo, cr.descripcionCategoria", _
                CommandType.Text, _
                New CmdParameter() { _
                    New CmdParameter("@idEmpresa", idEmpresa), _
                    New CmdParameter("@idTipoMacroproceso", idTipoProceso), _
                    New CmdParameter("@idArea", idArea)})

            ' Rows go into TblCategoriaRiesgo by column name. idEmpresa and idArea travel along
            ' with each category row, so the caller keeps the context of the drill-down.
            objDsCategoriaRiesgo.TblCategoriaRiesgo.Merge(ds.Tables(0))
            Return objDsCategoriaRiesgo
        End Function

        ''' <summary>
        ''' This method takes no company parameter. The company comes from the area itself through
        ''' ao.idEmpresa = cr.idEmpresa and the other company equalities in the query.
        ''' </summary>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, _
                ByVal idArea As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza Implements IDaoConsolidadoRITipoProcesoArea.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas
            Dim cmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsEstudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            ' There is no aggregation here. DISTINCT only removes the duplicate rows that the join
            ' fan-out produces. idEstudio is part of the selected columns, so a threat that
            ' appears in two studies of the requested type comes back once per study. ORDER BY
            ' puts the highest inherent risk first. Ties keep whatever order the database returns.
            cmd.ExecuteQuery(ds, _
                        "SELECT DISTINCT a.idEmpresa, " & _
                                        "a.idAmenaza, " & _
                                        "ea.idEstudio, " & _
                                        "ao.idArea, " & _
                                        "ao.nombreArea, " & _
                                        "cr.idCategoriaRiesgo, " & _
                                        "cr.descripcionCategoria, " & _
                                        "a.descripcionAmenaza, " & _
                                        "ri.valorRiesgoInherente " & _
                      "FROM  AreaOrganizacional ao, " & _
                              "EstudioArea ea, " & _
                              "EstudioAmenazaArea eaa, " & _
                              "EstudioAmenaza eam, " & _
                              "Amenaza a, " & _
                              "RiesgoAmenaza ra , " & _
                              "RiesgoAmenazaEstudio rae, " & _
                              "EstudioCategoria ec, " & _
            "CategoriaRiesgo cr, " & _
            "RiesgoInherente ri, " & _
            "RiesgoInherenteEmpresa rie, " & _
            "Estudio e " & _
            "WHERE(ao.idArea = @idArea) " & _
            "AND cr.idCategoriaRiesgo=@idCategoriaRiesgo " & _
            "AND ao.idEmpresa  = cr.idEmpresa " & _
            "AND ao.idArea  = ea.idArea " & _
            "AND ea.idEstudioArea  = eaa.idEstudioArea " & _
            "AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza " & _
            "AND eam.idAmenaza  = a.idAmenaza " & _
            "AND a.idAmenaza  = ra.idAmenaza " & _
            "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
            "AND rae.idEstudioCategoria = ec.idEstudioCategoria " & _
            "AND ec.idEstudio = ea.idEstudio " & _
            "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
            "AND cr.idEmpresa = ao.idEmpresa " & _
            "AND eam.idRiesgoInherente = ri.idRiesgo " & _
            "AND ri.idRiesgo  = rie.idRiesgo " & _
            "AND rie.idEmpresa = ao.idEmpresa " & _
            "AND ea.idEstudio = e.idEstudio " & _
            "AND e.idEmpresa = ao.idEmpresa " & _
            "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
            "ORDER BY ri.valorRiesgoInherente DESC", _
            CommandType.Text, _
            New CmdParameter() { _
                New CmdParameter("@idCategoriaRiesgo", idCategoria), _
                New CmdParameter("@idTipoMacroproceso", idTipoProceso), _
                New CmdParameter("@idArea", idArea)})

            ' The merge fills TblEstudioAmenaza. Any selected column the typed table lacks is
            ' added to it by name during the merge.
            objDsEstudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return objDsEstudioAmenaza
        End Function

        ''' <summary>
        ''' Consulta las amenazas asociadas al área
        ''' </summary>
        ''' <param name="idArea">identificador del área</param>
        ''' <param name="idTipoProceso">identificador del tipo de proceso</param>
        ''' <returns>DsEstudioAmenaza</returns>
        Public Function ConsultarAmenazasAsociadasAunAreaPorIdAreaYPorIdTipoProceso(ByVal idArea As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza Implements IDaoConsolidadoRITipoProcesoArea.ConsultarAmenazasAsociadasAunAreaPorIdAreaYPorIdTipoProceso
            ' This method uses the same lookup and fill pattern, but the result carries a
            ' risk-level color for each threat.
            Dim cmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsEstudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            ' NivelRiesgo is joined through ri.idNivel to supply idNivel and colorNivel. The study
            ' is matched through the study threat (eam.idEstudio) and the company risk through
            ' eam.idEmpresa, rather than through the study area. There is neither DISTINCT nor
            ' GROUP BY, so a threat appears once per joined row. For example, it appears twice if
            ' it is linked through two categories of its study. Rows are sorted by inherent risk,
            ' highest first.
            cmd.ExecuteQuery(ds, _
                "SELECT  a.idAmenaza, eam.idEstudioAmenaza, eam.idAmenaza, a.idAmenaza,a.descripcionAmenaza, ri.valorRiesgoInherente as riesgoInherente, nr.idNivel, nr.colorNivel, eam.idRango " & _
                "FROM  AreaOrganizacional ao, " & _
                "EstudioArea ea, " & _
                "EstudioAmenazaArea eaa, " & _
                "EstudioAmenaza eam, " & _
                "Amenaza a, " & _
                "RiesgoAmenaza ra , " & _
                "RiesgoAmenazaEstudio rae, " & _
                "EstudioCategoria ec, " & _
                "CategoriaRiesgo cr, " & _
                "RiesgoInherente ri, " & _
                "RiesgoInherenteEmpresa rie," & _
                "NivelRiesgo nr, " & _
                "Estudio e " & _
                "WHERE(ao.idArea = @idArea) " & _
                "AND ao.idEmpresa  = cr.idEmpresa " & _
                "AND ao.idArea  = ea.idArea  " & _
                "AND ea.idEstudioArea  = eaa.idEstudioArea " & _
                "AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza " & _
                "AND eam.idAmenaza  = a.idAmenaza " & _
                "AND a.idAmenaza  = ra.idAmenaza " & _
                "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
                "AND rae.idEstudioCategoria = ec.idEstudioCategoria " & _
                "AND ec.idEstudio = ea.idEstudio " & _
                "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                "AND cr.idEmpresa = ao.idEmpresa " & _
                "AND eam.idRiesgoInherente = ri.idRiesgo " & _
                "AND ri.idRiesgo = rie.idRiesgo " & _
                "AND rie.idEmpresa = eam.idEmpresa " & _
                "AND ri.idNivel = nr.idNivel " & _
                "AND eam.idEstudio= e.idEstudio " & _
                "AND e.idEmpresa =ao.idEmpresa " & _
                "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                "ORDER BY  ri.valorRiesgoInherente DESC ", _
                CommandType.Text, _
                New CmdParameter() { _
                    New CmdParameter("@idArea", idArea), _
                    New CmdParameter("@idTipoMacroproceso", idTipoProceso)})

            ' The rows are merged into TblEstudioAmenaza, the same typed table that the
            ' category-and-area method fills. The column sets differ between the two queries.
            objDsEstudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return objDsEstudioAmenaza
        End Function
#End Region

    End Class
End Namespace
