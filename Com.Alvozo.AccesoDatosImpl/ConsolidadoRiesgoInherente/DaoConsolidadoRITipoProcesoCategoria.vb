' Three read-only queries group inherent-risk figures for one macroprocess type by risk category.
' They return per-category totals for a company, per-study totals within one category, and the
' threats of one category with their level color. Each method gets the IDataBase service from
' LocalizadorAccesoDatos, fills a plain DataSet from SQL text and merges its first table into a
' typed dataset. These queries reach threats from CategoriaRiesgo through RiesgoAmenaza without
' touching AreaOrganizacional. Here the alias ea means EstudioAmenaza, not EstudioArea.
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConsolidadoRiesgoInherente
    ''' <summary>
    ''' The class keeps no state between calls.
    ''' </summary>
    Public Class DaoConsolidadoRITipoProcesoCategoria
        Implements IDaoConsolidadoRITipoProcesoCategoria

        ''' <summary>
        '''  Permite consultar las catgorias asociadas a una empresa y a un riesgo inherente
        ''' </summary>
        ''' <param name="idTipoProceso">identificador del tipo de proceso</param>
        ''' <param name="idEmpresa">identificador de la empresa </param>
        ''' <returns>DsCategoriaRiesgo</returns>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo Implements IDaoConsolidadoRITipoProcesoCategoria.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria
            Dim cmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsCategoriaRiesgo As New DsCategoriaRiesgo
            Dim ds As New DataSet

            ' Only study categories with seleccionCategoria = 1 take part. A study threat counts
            ' only inside the same study as its category link (ea.idEstudio = ec.idEstudio). The
            ' count is of distinct threat-risk links, not of threats. A threat with two
            ' RiesgoAmenaza rows under one category adds 2 to TotalAmenazas. The average runs over
            ' every joined row and is rounded to a whole number. Example: risks 2, 3 and 3 give
            ' 2.67, which rounds to 3.
            cmd.ExecuteQuery(ds, _
            "SELECT DISTINCT cr.idEmpresa, " & _
                "cr.idCategoriaRiesgo, " & _
                "cr.descripcionCategoria, " & _
                "COUNT (DISTINCT ra.idRiesgoAmenaza) AS TotalAmenazas, " & _
                "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) as valorRiesgoInherente " & _
            "FROM  CategoriaRiesgo cr, EstudioCategoria ec, " & _
                "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, " & _
                "EstudioAmenaza ea, RiesgoInherente ri, " & _
                "RiesgoInherenteEmpresa rie, Estudio e " & _
            "WHERE(cr.idEmpresa = @idEmpresa) " & _
                    "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " & _
                    "AND ec.seleccionCategoria= 1 " & _
                    "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza " & _
                    "AND ra.idAmenaza  = ea.idAmenaza " & _
                    "AND ea.idEstudio= ec.idEstudio " & _
                    "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                    "AND ri.idRiesgo  = rie.idRiesgo " & _
                    "AND rie.idEmpresa = cr.idEmpresa " & _
                    "AND ec.idEstudio= e.idEstudio " & _
                    "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                    "GROUP BY cr.idEmpresa, " & _
                    "cr.idCategoriaRiesgo, cr.descripcionCategoria", _
                CommandType.Text, _
            New CmdParameter() { _
                New CmdParameter("@idEmpresa", idEmpresa), _
                New CmdParameter("@idTipoMacroproceso", idTipoProceso)})

            ' The aliases TotalAmenazas and valorRiesgoInherente must match the typed
            ' TblCategoriaRiesgo columns for the merge to fill them.
            objDsCategoriaRiesgo.TblCategoriaRiesgo.Merge(ds.Tables(0))
            Return objDsCategoriaRiesgo
        End Function

        ''' <summary>
        '''  Permite consultar las catgorias asociadas a una empresa y a un riesgo inherente
        ''' </summary>
        ''' <param name="idCategoriaRiesgo">identificador de la categoria</param>
        ''' <param name="idTipoProceso">identificador de el tipo de proceso</param>
        ''' <returns>DsEstudio</returns>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(ByVal idCategoriaRiesgo As Integer, ByVal idTipoProceso As Integer) As DsEstudio Implements IDaoConsolidadoRITipoProcesoCategoria.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso
            Dim cmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsEstudio As New DsEstudio
            Dim ds As New DataSet

            ' The result has one row per study of the requested type that holds the category.
            ' ra.idCategoriaRiesgo = ec.idCategoriaRiesgo keeps only threat risks of that same
            ' category. COUNT has no DISTINCT, so it counts joined rows. A study threat matched by
            ' two risk links of the category counts twice. Unlike the other two queries here, this
            ' one does not filter on seleccionCategoria.
            cmd.ExecuteQuery(ds, _
                    "SELECT  e.idEstudio, " & _
                                "e.nombreEstudio,COUNT(ea.idEstudioAmenaza) AS  TotalAmenazas, " & _
                                "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) as valorRiesgoInherente, " & _
                                "e.idEmpresa " & _
                    "FROM Estudio e, " & _
                            "EstudioCategoria ec, " & _
                            "EstudioAmenaza ea, " & _
                            "RiesgoAmenazaEstudio rae, " & _
                            "RiesgoAmenaza ra, " & _
                            "RiesgoInherente ri, " & _
                            "RiesgoInherenteEmpresa rie " & _
                    "WHERE(ec.idCategoriaRiesgo = @idCategoriaRiesgo) " & _
                    "AND ec.idEstudio=e.idEstudio " & _
                    "AND ec.idEstudio= ea.idEstudio " & _
                    "AND ea.idAmenaza= ra.idAmenaza " & _
                    "AND ra.idCategoriaRiesgo  =ec.idCategoriaRiesgo " & _
                    "AND ra.idRiesgoAmenaza  = rae.idRiesgoAmenaza " & _
                    "AND ec.idEstudioCategoria  = rae.idEstudioCategoria " & _
                    "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                    "AND ri.idRiesgo= rie.idRiesgo " & _
                    "AND rie.idEmpresa = ea.idEmpresa " & _
                    "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                    "GROUP BY e.idEstudio, e.nombreEstudio,e.idEmpresa ", _
                    CommandType.Text, _
                    New CmdParameter() { _
                        New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo), _
                        New CmdParameter("@idTipoMacroproceso", idTipoProceso)})

            ' The merge fills TblEstudio. idEmpresa comes from each study, because the method
            ' takes no company parameter.
            objDsEstudio.TblEstudio.Merge(ds.Tables(0))
            Return objDsEstudio
        End Function

        ''' <summary>
        ''' The return type is Object even though a DsEstudioAmenaza is built, so callers must cast
        ''' the result to use its tables.
        ''' </summary>
        Public Function ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(ByVal idCategoriaRiesgo As Integer, ByVal idtipoProceso As Integer) As Object Implements IDaoConsolidadoRITipoProcesoCategoria.ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria
            Dim cmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsEstudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet

            ' The query repeats the category-to-threat chain of the per-category query and adds
            ' the threat, its study and its NivelRiesgo row. Several equalities tie the category,
            ' company risk, threat and study to the same company. It keeps seleccionCategoria = 1.
            ' Rows are not grouped, so a threat appears once per matching study and risk link.
            ' Rows come back highest inherent risk first.
            cmd.ExecuteQuery(ds, _
                    "SELECT ea.idEstudio, " & _
                           "cr.idEmpresa, " & _
                           "cr.idCategoriaRiesgo, " & _
                           "cr.descripcionCategoria, " & _
                           "a.idAmenaza, " & _
                           "a.descripcionAmenaza, " & _
                           "ri.valorRiesgoInherente as riesgoInherente, " & _
                           "nr.idNivel, " & _
                           "nr.colorNivel, " & _
                           "ea.idRango " & _
                    "FROM  CategoriaRiesgo cr, EstudioCategoria ec, " & _
                            "RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioAmenaza ea, " & _
                            "RiesgoInherente ri, RiesgoInherenteEmpresa rie, Amenaza a, NivelRiesgo nr,Estudio e " & _
                    "WHERE(cr.idCategoriaRiesgo = @idCategoriaRiesgo) " & _
                    "AND cr.idEmpresa = rie.idEmpresa " & _
                    "AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " & _
                    "AND ec.seleccionCategoria= 1 " & _
                    "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza " & _
                    "AND ra.idAmenaza  = ea.idAmenaza " & _
                    "AND ea.idEstudio= ec.idEstudio " & _
                    "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                    "AND ri.idRiesgo = rie.idRiesgo " & _
                    "AND rie.idEmpresa = ea.idEmpresa " & _
                    "AND ri.idNivel=nr.idNivel " & _
                    "AND rie.idEmpresa = cr.idEmpresa " & _
                    "AND ea.idAmenaza= a.idAmenaza " & _
                    "AND a.idEmpresa=cr.idEmpresa " & _
                    "AND e.idEstudio= ec.idEstudio " & _
                    "AND e.idEmpresa = a.idEmpresa " & _
                    "AND e.idTipoMacroproceso = @idTipoMacroproceso " & _
                    "ORDER BY ri.valorRiesgoInherente DESC", _
                    CommandType.Text, _
                    New CmdParameter() { _
                        New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo), _
                        New CmdParameter("@idTipoMacroproceso", idtipoProceso)})

            ' The merge goes into the same TblEstudioAmenaza table that the area-based threat
            ' query fills, using the same riesgoInherente alias.
            objDsEstudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return objDsEstudioAmenaza
        End Function
    End Class
End Namespace
