' Reads inherent-risk totals grouped by risk category and returns them as typed datasets. Each
' method gets the IDataBase from LocalizadorAccesoDatos and runs one parameterised text query into
' a scratch DataSet. It then merges that DataSet's first table into a typed table. The methods
' chain as a drill-down: the idCategoriaRiesgo from the per-company rows can feed the per-study
' query, and its idEstudio plus the category feeds the per-threat query. The class has no fields,
' so each call stands alone and the calls need no set order.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.LogicaNegocio
Imports System.Data

Namespace ConsolidadoRiesgoInherente
    Public Class DaoConsolidadoRIGeneralCategoria
        Implements IDaoConsolidadoRIGeneralCategoria
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(
          idEmpresa As Integer) As DsCategoriaRiesgo _
          Implements IDaoConsolidadoRIGeneralCategoria.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria
            ' CType throws InvalidCastException if the locator returns an object that is not an
            ' IDataBase.
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Only categories marked seleccionCategoria = 1 in a study take part. The DISTINCT
            ' count counts each threat-risk once even when the joins repeat it, but AVG runs over
            ' every joined row. Converting to Float before AVG keeps the fractional mean: risks 2,
            ' 3 and 3 average 2.667, and ROUND(...,0) gives 3.
            Dim sqlComandoConsultar As String =
            "SELECT DISTINCT cr.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria, count (distinct ra.idRiesgoAmenaza) AS TotalAmenazas, " +
            "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0)  as valorRiesgoInherente " +
            "FROM  CategoriaRiesgo cr, EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioAmenaza ea, RiesgoInherente ri, RiesgoInherenteEmpresa rie " +
            "WHERE(cr.idEmpresa = @idEmpresa) AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo " +
            "AND ec.seleccionCategoria= 1 AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
            "AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza AND ra.idAmenaza  = ea.idAmenaza AND ea.idEstudio= ec.idEstudio " +
            "AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo  = rie.idRiesgo AND rie.idEmpresa = cr.idEmpresa " +
            "GROUP BY cr.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria"

            Dim dsResultado As New DsCategoriaRiesgo
            Dim dsAuxiliar As New DataSet

            ' In Visual Basic the bound is the last index, so New CmdParameter(0) {} makes a
            ' one-element array. Its name must match the @idEmpresa placeholder in the query text.
            Dim parametros As CmdParameter() = New CmdParameter(0) {}
            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' ExecuteQuery fills the untyped dsAuxiliar. The Tables(0) call below needs it to have
            ' added at least one table.
            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            ' DataTable.Merge matches columns by name, so the SQL aliases such as TotalAmenazas
            ' and valorRiesgoInherente decide which typed columns get filled. A column the typed
            ' table lacks is added rather than dropped. With no matching rows the caller gets an
            ' empty table, not Nothing.
            dsResultado.TblCategoriaRiesgo.Merge(dsAuxiliar.Tables(0))

            ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria = dsResultado
        End Function
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(
          idCategoriaRiesgo As Integer) As DsEstudio _
          Implements IDaoConsolidadoRIGeneralCategoria.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' This query has no seleccionCategoria filter, unlike the per-company one. It counts
            ' idEstudioAmenaza without DISTINCT, so a threat reached through several joined rows
            ' adds to TotalAmenazas once per row. The condition ra.idCategoriaRiesgo =
            ' ec.idCategoriaRiesgo keeps only threats of the requested category.
            Dim sqlComandoConsultar As String =
            "SELECT e.idEmpresa, e.idEstudio, e.nombreEstudio,COUNT(ea.idEstudioAmenaza) AS  TotalAmenazas, " +
            "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) as valorRiesgoInherente " +
            "FROM Estudio e, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, " +
            "RiesgoInherente ri, RiesgoInherenteEmpresa rie " +
            "WHERE(ec.idCategoriaRiesgo = @idCategoriaRiesgo) AND ec.idEstudio=e.idEstudio AND ec.idEstudio= ea.idEstudio " +
            "AND ea.idAmenaza= ra.idAmenaza AND ra.idCategoriaRiesgo  =ec.idCategoriaRiesgo AND ra.idRiesgoAmenaza  = rae.idRiesgoAmenaza " +
            "AND ec.idEstudioCategoria  = rae.idEstudioCategoria AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo= rie.idRiesgo " +
            "AND rie.idEmpresa = ea.idEmpresa " +
            "GROUP BY e.idEmpresa, e.idEstudio, e.nombreEstudio"

            Dim dsResultado As New DsEstudio
            Dim dsAuxiliar As New DataSet
            Dim parametros As CmdParameter() = New CmdParameter(0) {}
            parametros(0) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            dsResultado.TblEstudio.Merge(dsAuxiliar.Tables(0))

            ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso = dsResultado

        End Function

        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(
         idEstudio As Integer, idCategoriaRiesgo As Integer) As DsEstudioAmenaza _
         Implements IDaoConsolidadoRIGeneralCategoria.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Nothing is grouped: each joined row gives one threat of the study and category, with
            ' its risk value and the DescripcionModificada text. A threat matched through several
            ' rows therefore appears once per row, and rows are ordered by idAmenaza.
            Dim sqlComandoConsultar As String =
            "SELECT  a.idEmpresa, a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente as riesgoInherente, dm.texto as descripcionRiesgoInherente " +
            "FROM Estudio e, EstudioCategoria ec, EstudioAmenaza ea, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, Amenaza a, " +
            "RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm " +
            "WHERE(ec.idCategoriaRiesgo = @idCategoriaRiesgo) AND e.idEstudio=@idEstudio AND ec.idEstudio  = e.idEstudio AND ec.idEstudio= ea.idEstudio  AND ea.idAmenaza= ra.idAmenaza AND ra.idCategoriaRiesgo  =ec.idCategoriaRiesgo AND ra.idRiesgoAmenaza  = rae.idRiesgoAmenaza AND ec.idEstudioCategoria  = rae.idEstudioCategoria " +
            "AND ea.idAmenaza  = a.idAmenaza AND e.idEmpresa  = ea.idEmpresa AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo= rie.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND rie.idDescripcion= dm.idDescripcion ORDER BY a.idAmenaza"

            Dim dsResultado As New DsEstudioAmenaza
            Dim dsAuxiliar As New DataSet
            Dim parametros As CmdParameter() = New CmdParameter(1) {}
            parametros(0) = New CmdParameter("@idEstudio", idEstudio)
            parametros(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)
            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            dsResultado.TblEstudioAmenaza.Merge(dsAuxiliar.Tables(0))

            ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas = dsResultado
        End Function

        Public Function ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(
         idCategoriaRiesgo As Integer) As DsEstudioAmenaza _
         Implements IDaoConsolidadoRIGeneralCategoria.ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Lists each threat of one selected category across every study of that category's
            ' company, highest inherent risk first. Each row carries the level colour from
            ' NivelRiesgo and idRango from EstudioAmenaza. The threat must belong to the same
            ' company as the category.
            Dim sqlComandoConsultar As String =
            "SELECT ea.idEstudio, cr.idEmpresa, cr.idCategoriaRiesgo, cr.descripcionCategoria, a.idAmenaza, a.descripcionAmenaza, ri.valorRiesgoInherente as riesgoInherente, nr.idNivel, nr.colorNivel, " +
            "ea.idRango " +
            "FROM  CategoriaRiesgo cr, EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioAmenaza ea, RiesgoInherente ri, RiesgoInherenteEmpresa rie, Amenaza a, NivelRiesgo nr " +
            "WHERE(cr.idCategoriaRiesgo = @idCategoria) AND cr.idEmpresa = rie.idEmpresa AND cr.idCategoriaRiesgo = ec.idCategoriaRiesgo AND ec.seleccionCategoria= 1 AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
            "AND rae.idRiesgoAmenaza  = ra.idRiesgoAmenaza AND ra.idAmenaza  = ea.idAmenaza AND ea.idEstudio= ec.idEstudio AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND ri.idNivel=nr.idNivel " +
            "AND rie.idEmpresa = cr.idEmpresa AND ea.idAmenaza= a.idAmenaza AND a.idEmpresa=cr.idEmpresa " +
            "ORDER BY ri.valorRiesgoInherente DESC"

            Dim dsResultado As New DsEstudioAmenaza
            Dim dsAuxiliar As New DataSet
            Dim parametros As CmdParameter() = New CmdParameter(0) {}
            ' The placeholder here is @idCategoria, not @idCategoriaRiesgo, so this name must stay
            ' in step with the query text.
            parametros(0) = New CmdParameter("@idCategoria", idCategoriaRiesgo)
            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            dsResultado.TblEstudioAmenaza.Merge(dsAuxiliar.Tables(0))

            ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria = dsResultado
        End Function
    End Class
End Namespace
