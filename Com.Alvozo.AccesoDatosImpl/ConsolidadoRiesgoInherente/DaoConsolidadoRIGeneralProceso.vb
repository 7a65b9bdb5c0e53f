' Reads inherent-risk totals grouped by study and returns them as typed datasets. Each method gets
' the IDataBase from LocalizadorAccesoDatos and runs one parameterised text query into a scratch
' DataSet. It merges that DataSet's first table into a typed table, so a query with no rows yields
' an empty table. The methods chain as a drill-down: the per-company query gives idEstudio, the
' per-study query turns that into idEstudioCategoria rows, and each of those feeds the per-threat
' query. The class has no fields, so calls are independent.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.LogicaNegocio
Imports System.Data

Namespace ConsolidadoRiesgoInherente
    Public Class DaoConsolidadoRIGeneralProceso
        Implements IDaoConsolidadoRIGeneralProceso
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(
          idEmpresa As Integer) As DsEstudio _
          Implements IDaoConsolidadoRIGeneralProceso.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' COUNT(est.idEstudio) counts the joined rows for each study. These are the
            ' EstudioAmenaza rows whose inherent risk resolves for the company, not distinct
            ' threats. AVG over the Float value keeps fractions before rounding: risks 4, 5 and 5
            ' average 4.667, which ROUND(...,0) turns into 5.
            Dim sqlComandoConsultar As String =
            "SELECT e.idEmpresa, est.idEstudio, est.nombreEstudio,COUNT(est.idEstudio) AS TotalAmenazas, " +
            "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) as valorRiesgoInherente " +
            "FROM Estudio est,EstudioAmenaza ea, Empresa e, " +
            "RiesgoInherente ri, RiesgoInherenteEmpresa rie " +
            "WHERE(e.idEmpresa = @idEmpresa) AND  e.idEmpresa=est.idEmpresa AND  est.idEstudio= ea.idEstudio AND ea.idEmpresa = est.idEmpresa " +
            "AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idEmpresa = ea.idEmpresa " +
            "GROUP BY e.idEmpresa,est.idEstudio, est.nombreEstudio"

            Dim dsResultado As New DsEstudio
            Dim dsAuxiliar As New DataSet
            Dim parametros As CmdParameter() = New CmdParameter(0) {}
            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            dsResultado.TblEstudio.Merge(dsAuxiliar.Tables(0))

            ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso = dsResultado
        End Function
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(
          idEstudio As Integer) As DsCategoriaRiesgo _
          Implements IDaoConsolidadoRIGeneralProceso.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' The per-category risk comes straight from EstudioCategoria.idRiesgo, not from an
            ' average of its threats, and is converted to Float without rounding. The risk value
            ' and its text are in the GROUP BY so they can be selected. TotalAmenazas counts the
            ' joined RiesgoAmenazaEstudio rows. A selected category with no such rows is dropped
            ' by the inner join.
            Dim sqlComandoConsultar As String =
            "SELECT e.idEmpresa, ec.idEstudioCategoria, cr.idCategoriaRiesgo, cr.descripcionCategoria, COUNT(rae.idEstudioCategoria) as TotalAmenazas, CONVERT(float,ri.valorRiesgoInherente) as valorRiesgoInherente, dm.texto as significadoRiesgoInherente " +
            "FROM Estudio e,CategoriaRiesgo cr, EstudioCategoria ec, " +
            "RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm, RiesgoAmenazaEstudio rae " +
            "WHERE(e.idEstudio = @idEstudio) AND e.idEstudio= ec.idEstudio AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND ec.seleccionCategoria= 1 AND ec.idRiesgo = ri.idRiesgo AND ri.idRiesgo= rie.idRiesgo " +
            "AND rie.idEmpresa = e.idEmpresa AND rie.idDescripcion=dm.idDescripcion AND ec.idEstudioCategoria = rae.idEstudioCategoria " +
            "GROUP BY ec.idEstudioCategoria,cr.idCategoriaRiesgo, cr.descripcionCategoria, ri.valorRiesgoInherente, dm.texto, e.idEmpresa"

            Dim dsCategorias As New DsCategoriaRiesgo
            Dim dsAuxiliar As New DataSet
            Dim parametros As CmdParameter() = New CmdParameter(0) {}
            parametros(0) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            ' The idEstudioCategoria in these rows is the key that
            ' ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas expects.
            dsCategorias.TblCategoriaRiesgo.Merge(dsAuxiliar.Tables(0))

            ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria = dsCategorias
        End Function

        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(
          idEstudioCategoria As Integer) As DsEstudioAmenaza _
        Implements IDaoConsolidadoRIGeneralProceso.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Returns the threats linked to one study-category through RiesgoAmenazaEstudio, each
            ' with its inherent-risk value and description text. This query has no ORDER BY, so
            ' rows come back in whatever order the database returns.
            Dim sqlComandoConsultar As String =
            "SELECT ea.idEmpresa, a.idAmenaza, a.descripcionAmenaza,ri.valorRiesgoInherente as riesgoInherente, dm.texto as descripcionRiesgoInherente " +
            "FROM RiesgoAmenazaEstudio rae, EstudioAmenaza ea, Amenaza a, RiesgoAmenaza ra, " +
            "EstudioCategoria ec, RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm " +
            "WHERE(ec.idEstudioCategoria = @idEstudioCategoria) AND rae.idEstudioCategoria = ec.idEstudioCategoria AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " +
            "AND ra.idAmenaza = a.idAmenaza AND a.idAmenaza = ea.idAmenaza " +
            "AND ea.idEstudio = ec.idEstudio AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo " +
            "AND ea.idEmpresa = rie.idEmpresa AND rie.idDescripcion = dm.idDescripcion"

            Dim dsResultado As New DsEstudioAmenaza
            Dim dsAuxiliar As New DataSet
            Dim parametros As CmdParameter() = New CmdParameter(0) {}
            parametros(0) = New CmdParameter("@idEstudioCategoria", idEstudioCategoria)

            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            dsResultado.TblEstudioAmenaza.Merge(dsAuxiliar.Tables(0))

            ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas = dsResultado
        End Function
        Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(
    idRango As Integer, idNivel As Integer, idEstudio As Integer) As DsEstudioAmenaza Implements IDaoConsolidadoRIGeneralProceso.ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(
            LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Filters one study's threats by both risk level (ri.idNivel) and range (ea.idRango)
            ' and adds the level colour from NivelRiesgo. The threat and the risk row must belong
            ' to the study's company. Sorting ends on idEstudioAmenaza, so the threats come out in
            ' that order.
            Dim sqlComandoConsultar As String =
            "SELECT e.idEmpresa, e.idEstudio, e.nombreEstudio, ea.idEstudioAmenaza, a.idAmenaza, a.descripcionAmenaza, nr.idNivel, nr.colorNivel, ea.idRango " +
            "FROM Estudio e,EstudioAmenaza ea,  Amenaza a,RiesgoInherente ri, RiesgoInherenteEmpresa rie, NivelRiesgo nr " +
            "WHERE(e.idEstudio = @idEstudio) AND  e.idEmpresa=ea.idEmpresa AND  e.idEstudio= ea.idEstudio AND ea.idAmenaza= a.idAmenaza AND a.idEmpresa= ea.idEmpresa AND ea.idRiesgoInherente = ri.idRiesgo " +
            "AND ri.idRiesgo = rie.idRiesgo AND rie.idEmpresa = ea.idEmpresa AND ri.idNivel=@idNivel AND ri.idNivel=nr.idNivel " +
            "AND ea.idRango=@idRango " +
            "ORDER BY e.idEmpresa,e.idEstudio, e.nombreEstudio,ea.idEstudioAmenaza"

            Dim dsResultado As New DsEstudioAmenaza
            Dim dsAuxiliar As New DataSet
            ' The array has three elements, indexes 0 to 2, one for each of @idRango, @idNivel and
            ' @idEstudio in the query text.
            Dim parametros As CmdParameter() = New CmdParameter(2) {}
            parametros(0) = New CmdParameter("@idRango", idRango)
            parametros(1) = New CmdParameter("@idNivel", idNivel)
            parametros(2) = New CmdParameter("@idEstudio", idEstudio)
            db.ExecuteQuery(dsAuxiliar, sqlComandoConsultar, CommandType.Text, parametros)
            ' If no threat of the study has both that level and that range, the returned dataset
            ' holds an empty table.
            dsResultado.TblEstudioAmenaza.Merge(dsAuxiliar.Tables(0))

            ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso = dsResultado
        End Function
    End Class
End Namespace
