' Reads consolidated residual-risk figures for the studies of one company and one macroprocess
' type, counting only studies that have a Monitoreo row with estadoMonitoreo = 3 and only threats
' marked seleccion = 1 and tieneControl = 1. The queries form a drill-down: per study, then per
' risk category of one study, then per threat of one category, plus a second path that counts
' threats by protection level and by loss range. Every method follows the same steps: get the
' database service, build a parameterized SQL text, run it into an untyped DataSet, and merge its
' first table into a new typed DataSet. The class keeps no fields, so calls can come in any order
' and share nothing. Methods that take a typed DataSet read their filter values from its first row
' only.
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual

Namespace ConsolidadoRiesgoResidual

    ''' <summary>
    ''' Implementación dao que accesa al servicio SQL Server 2005
    ''' </summary>
    Public Class DaoConsolidadoRRTipoProcesoProceso
        Implements IDaoConsolidadoRRTipoProcesoProceso

        ''' <summary>
        ''' Implementación del método que se usa para consultar el consolidado de 
        ''' los estudios que pertenecen a un tipo de proceso 
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa</param>
        ''' <param name="idTipoMacroproceso">Identificador del tipo de proceso</param>
        ''' <returns>DataSet tipado de estudios</returns>
        ''' <remarks></remarks>
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsEstudio Implements IDaoConsolidadoRRTipoProcesoProceso.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso

            ' The service is looked up on every call instead of being stored, so each method
            ' stands alone.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsEstudio

            'Query que obtine los estudios construidos y la informacion para graficar
            cmdBuilder = "SELECT emp.idEmpresa, e.idEstudio, e.nombreEstudio, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
                        "IsNull(ROUND(AVG(CONVERT(Float,ea.proteccionExistenteMonitoreo)), 2), 0) AS porcentajePE, " & _
                        "IsNull(ROUND(AVG(CONVERT(Float,ea.riesgoResidualMonitoreo)), 2), 0) AS porcentajeRR " & _
                        "FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a,  TipoMacroproceso tm " & _
                        "WHERE emp.idEmpresa = @idEmpresa AND m.estadoMonitoreo = 3 AND e.idTipoMacroproceso = @idTipoMacroproceso AND " & _
                        "emp.idEmpresa = e.idEmpresa AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND " & _
                        "a.idEmpresa = emp.idEmpresa AND " & _
                        "ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND " & _
                        "m.idEstudio = e.idEstudio AND tm.idTipoMacro = e.idTipoMacroproceso " & _
                        "GROUP BY emp.idEmpresa, e.idEstudio, e.nombreEstudio"

            ' The SQL is only text up to this point, so the names @idEmpresa and
            ' @idTipoMacroproceso used in it must match the CmdParameter names below exactly.
            result = New DsEstudio
            resultDb = New DataSet
            ' In VB the array bound is the upper index, so CmdParameter(1) holds two slots, one
            ' for each parameter in the SQL.
            parameters = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblEstudio.Merge(resultDb.Tables(0))

            ' Returns one TblEstudio row per study, with its distinct threat count and the rounded
            ' averages porcentajePE and porcentajeRR. If no study matches, the typed table is
            ' empty rather than Nothing.
            Return result

        End Function

        ''' <summary>
        ''' Implementación del método que se usa para consultar el consolidado de
        ''' las  categorias de los estudios que pertencen a un tipo de proceso
        ''' </summary>
        ''' <param name="datosConsulta"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRTipoProcesoProceso.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria
            ' Same pattern as the per-study query, but the filter values come from the caller's
            ' typed DataSet instead of plain integers.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsRiesgoAmenazaEstudio

            ' Second drill-down level for one study. The EXISTS subquery keeps a threat in a
            ' category only when a RiesgoAmenazaEstudio row links that category to a RiesgoAmenaza
            ' of that threat. Averages use CONVERT(Float) so that values 1 and 2 average to 1.5
            ' and not to an integer result. A result of 33.333 rounds to 33.33, and a category
            ' with no values yields 0 through IsNull. COUNT(DISTINCT ea.idAmenaza) is not affected
            ' when several Monitoreo rows multiply the joined rows, but AVG is computed over every
            ' joined row.
            cmdBuilder = "SELECT emp.idEmpresa, ec.idEstudioCategoria, cr.idCategoriaRiesgo, cr.descripcionCategoria, COUNT(DISTINCT ea.idAmenaza) as TotalAmenazas, " & _
                        "IsNull(ROUND(AVG(CONVERT(Float,ea.proteccionExistenteMonitoreo)), 2), 0) AS porcentajePE, " & _
                        "IsNull(ROUND(AVG(CONVERT(Float,ea.riesgoResidualMonitoreo)), 2), 0) AS porcentajeRR  " & _
                        "FROM Empresa emp, Estudio e, CategoriaRiesgo cr, EstudioCategoria ec, Amenaza a, EstudioAmenaza ea, Monitoreo m, " & _
                        "EstudioCategoriaMonitoreo ecm " & _
                        "WHERE emp.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND e.idTipoMacroproceso = @idTipoMacroproceso AND m.estadoMonitoreo = 3 AND " & _
                        "emp.idEmpresa = e.idEmpresa AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND " & _
                        "a.idEmpresa = emp.idEmpresa AND " & _
                        "ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND " & _
                        "ec.idEstudio = e.idEstudio AND ec.seleccionCategoria = 1 AND " & _
                        "m.idEstudio = e.idEstudio AND ecm.idEstudioCategoria = ec.idEstudioCategoria AND " & _
                        "ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND EXISTS (SELECT 1 FROM RiesgoAmenazaEstudio rae, RiesgoAmenaza ra WHERE rae.idEstudioCategoria = ecm.idEstudioCAtegoria AND " & _
                        "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ra.idAmenaza = a.idAmenaza) " & _
                        "GROUP BY emp.idEmpresa, ec.idEstudioCategoria, cr.idCategoriaRiesgo, cr.descripcionCategoria, ec.proteccionExistenteMonitoreo," & vbTab & "ec.riesgoResidualMonitoreo"

            ' The result reuses the input DataSet type, so the caller can feed one level's row
            ' back in as the next level's criteria.
            result = New DsRiesgoAmenazaEstudio
            resultDb = New DataSet
            ' CmdParameter(2) gives three slots, for @idEmpresa, @idEstudio and
            ' @idTipoMacroproceso.
            parameters = New CmdParameter(2) {}
            ' Only Item(0) is read, and any further rows in the table are ignored. An empty
            ' TblRiesgoAmenazaEstudio fails here, before any query runs.
            parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRiesgoAmenazaEstudio.Item(0).idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", datosConsulta.TblRiesgoAmenazaEstudio.Item(0).idEstudio)
            parameters(2) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRiesgoAmenazaEstudio.Item(0).idTipoMacroproceso)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblRiesgoAmenazaEstudio.Merge(resultDb.Tables(0))

            ' Returns one row per selected category of the study. Each row holds the category id
            ' and description, its distinct threat count, and the rounded protection and
            ' residual-risk averages.
            Return result
        End Function

        ''' <summary>
        ''' Third drill-down level: lists the individual threats of one category within one study
        ''' and returns them in the same typed table as the category level.
        ''' </summary>
        Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio Implements IDaoConsolidadoRRTipoProcesoProceso.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza
            ' Same retrieval pattern as the previous methods: service lookup, SQL text, parameters
            ' from the first input row, then a merge.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsRiesgoAmenazaEstudio

            ' No aggregation happens at this level. Each threat's own monitoring percentages are
            ' rounded to two places, so 45.678 becomes 45.68, and a null value becomes 0. Without
            ' GROUP BY or DISTINCT, a threat appears once for every matching combination of
            ' Monitoreo and RiesgoAmenazaEstudio rows. Company filtering is applied only through
            ' ea.idEmpresa.
            cmdBuilder = "SELECT a.idAmenaza, a.descripcionAmenaza, " & _
                        "IsNull(ROUND(CONVERT(Float,ea.proteccionExistenteMonitoreo), 2), 0) AS porcentajePE, " & _
                        "IsNull(ROUND(CONVERT(Float,ea.riesgoResidualMonitoreo), 2), 0) AS porcentajeRR " & _
                        "FROM Estudio e, CategoriaRiesgo cr, EstudioCategoria ec, Amenaza a, EstudioAmenaza ea, " & _
                        "Monitoreo m, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra " & _
                        "WHERE ea.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND cr.idCategoriaRiesgo = @idCategoriaRiesgo AND e.idTipoMacroproceso = @idTipoMacroproceso AND m.estadoMonitoreo = 3 AND " & _
                        "ea.idAmenaza = a.idAmenaza AND " & _
                        "ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND " & _
                        "ec.idEstudio = e.idEstudio AND ec.seleccionCategoria = 1 AND " & _
                        "ec.idCategoriaRiesgo = cr.idCategoriaRiesgo AND " & _
                        "rae.idRiesgoAmenaza = ra.idRiesgoAmenaza AND ra.idAmenaza = a.idAmenaza AND ea.idAmenaza = a.idAmenaza AND " & _
                        "m.idEstudio = e.idEstudio AND rae.idEstudioCategoria = ec.idEstudioCategoria"

            result = New DsRiesgoAmenazaEstudio
            resultDb = New DataSet
            ' CmdParameter(3) gives four slots. @idCategoriaRiesgo is added to the three values
            ' used at the category level.
            parameters = New CmdParameter(3) {}
            parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRiesgoAmenazaEstudio.Item(0).idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", datosConsulta.TblRiesgoAmenazaEstudio.Item(0).idEstudio)
            parameters(2) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRiesgoAmenazaEstudio.Item(0).idTipoMacroproceso)
            ' The caller must set idCategoriaRiesgo in the first row, along with the company,
            ' study and macroprocess type. That category is usually taken from a row returned by
            ' the category-level method.
            parameters(3) = New CmdParameter("@idCategoriaRiesgo", datosConsulta.TblRiesgoAmenazaEstudio.Item(0).idCategoriaRiesgo)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblRiesgoAmenazaEstudio.Merge(resultDb.Tables(0))

            ' Rows carry only idAmenaza, descripcionAmenaza, porcentajePE and porcentajeRR. Other
            ' typed columns stay unset in the merged rows.
            Return result
        End Function

        ''' <summary>
        ''' Implementacion del método que consulta el total de amenazas por estudio que pertenecen 
        ''' a un tipo de proceso de una empresa
        ''' </summary>
        ''' <param name="idEmpresa">Indentificador de la empresa</param>
        ''' <param name="idTipoMacroproceso">Indentificador del tipo de proceso</param>
        ''' <returns>DataSet tipado de estudios</returns>
        ''' <remarks></remarks>
        Public Function ConsultarTotalDeAmenazasDeEstudiosPorTipoProcesoAndIdEmpresa(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoProceso.ConsultarTotalDeAmenazasDeEstudiosPorTipoProcesoAndIdEmpresa
            ' First step of the level and loss-range path. The result type is DsRangoPeridaPerfil,
            ' not the DsEstudio used by the per-study query.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsRangoPeridaPerfil

            'Creando query que consulta los estudios y el total de sus amenazas
            cmdBuilder = "SELECT emp.idEmpresa, e.idEstudio, e.nombreEstudio, COUNT(DISTINCT ea.idAmenaza) as totalAmenazas " & _
                        "FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee " & _
                        "WHERE emp.idEmpresa = @idEmpresa AND e.idTipoMacroproceso = @idTipoMacroproceso AND m.estadoMonitoreo = 3 AND " & _
                        "emp.idEmpresa = e.idEmpresa AND e.idEstudio = m.idEstudio AND " & _
                        "emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND " & _
                        "a.idEmpresa = emp.idEmpresa AND " & _
                        "ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND " & _
                        "ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion " & _
                        "GROUP BY emp.idEmpresa, e.idEstudio, e.nombreEstudio"

            result = New DsRangoPeridaPerfil
            resultDb = New DataSet
            ' Two slots, one for each parameter in the SQL.
            parameters = New CmdParameter(1) {}
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblRangoPerdidaPerfil.Merge(resultDb.Tables(0))

            ' Returns one TblRangoPerdidaPerfil row per study, holding only the study id, name and
            ' threat count.
            Return result
        End Function

        ''' <summary>
        ''' Implementacioón del método que consulta el total de amenazas por nivel de un estudio de un tipo de proceso 
        ''' </summary>
        ''' <param name="idEmpresa"></param>
        ''' <param name="idEstudio"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarTotalAmenazasPorNivelDeUnEstudioPorTipoProceso(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoProceso.ConsultarTotalAmenazasPorNivelDeUnEstudioPorTipoProceso
            ' Breaks one study's threat count down by the NivelRiesgo reached through each
            ' threat's monitored protection.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsRangoPeridaPerfil

            'Creando query que consulta los estudios y el total de sus amenazas
            cmdBuilder = "SELECT emp.idEmpresa, e.idEstudio, e.nombreEstudio, nr.idNivel, nr.colorNivel, COUNT(DISTINCT ea.idAmenaza) as totalAmenazasPorNivel " & _
                        "FROM Empresa emp, Estudio e, Monitoreo m, EstudioAmenaza ea, Amenaza a, ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee, NivelRiesgo nr " & _
                        "WHERE emp.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND e.idTipoMacroproceso = @idTipoMacroproceso AND m.estadoMonitoreo = 3 AND " & _
                        "emp.idEmpresa = e.idEmpresa AND e.idEstudio = m.idEstudio AND " & _
                        "emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND " & _
                        "a.idEmpresa = emp.idEmpresa AND " & _
                        "ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND " & _
                        "ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND " & _
                        "pe.idNivel = nr.idNivel " & _
                        "GROUP BY emp.idEmpresa, e.idEstudio, e.nombreEstudio,nr.idNivel, nr.colorNivel"

            result = New DsRangoPeridaPerfil
            resultDb = New DataSet
            ' Three slots, for company, study and macroprocess type.
            parameters = New CmdParameter(2) {}
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", idEstudio)
            parameters(2) = New CmdParameter("@idTipoMacroproceso", idTipoMacroproceso)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblRangoPerdidaPerfil.Merge(resultDb.Tables(0))

            ' The colorNivel value is returned with each level row along with the count.
            Return result
        End Function

        ''' <summary>
        ''' Implementacion del método que consulta los datos de la amenaza
        ''' por nivel de perdida
        ''' </summary>
        ''' <param name="datosConsulta"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function ConsultarDatosDeAmenazaPorRangoDePerdidaPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil Implements IDaoConsolidadoRRTipoProcesoProceso.ConsultarDatosDeAmenazaPorRangoDePerdidaPorTipoProceso
            ' Lists the threats that fall into one protection level and one loss range of a study,
            ' reading all five filters from the caller's first row.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsRangoPeridaPerfil

            ' A threat matches only when its idRangoDDControles equals @idRango and its
            ' protection's level equals @idNivel. Without DISTINCT, a threat can appear more than
            ' once when a study has several Monitoreo rows in state 3.
            cmdBuilder = "SELECT a.idAmenaza, a.descripcionAmenaza " & _
                        "FROM Empresa emp, Estudio e, EstudioAmenaza ea, RangoPerdidaEmpresa rpe, NivelRiesgo nr, Amenaza a, Monitoreo m, " & _
                        "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee " & _
                        "WHERE emp.idEmpresa = @idEmpresa AND e.idEstudio = @idEstudio AND e.idTipoMacroproceso = @idTipoMacroproceso AND nr.idNivel = @idNivel AND rpe.idRango = @idRango AND m.estadoMonitoreo = 3 AND " & _
                        "emp.idEmpresa = e.idEmpresa AND e.idEstudio = m.idEstudio AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza AND " & _
                        "a.idEmpresa = emp.idEmpresa AND " & _
                        "ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND " & _
                        "ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa AND pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel AND ea.idRangoDDControles = rpe.idRango"

            result = New DsRangoPeridaPerfil
            resultDb = New DataSet
            ' CmdParameter(4) gives five slots. Their order in the array does not follow the order
            ' of the SQL, which works because parameters are passed by name.
            parameters = New CmdParameter(4) {}
            ' The first row must have idEmpresa, idEstudio, idNivel, idRango and
            ' idTipoMacroproceso all set.
            parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaPerfil.Item(0).idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", datosConsulta.TblRangoPerdidaPerfil.Item(0).idEstudio)
            parameters(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaPerfil.Item(0).idNivel)
            parameters(3) = New CmdParameter("@idRango", datosConsulta.TblRangoPerdidaPerfil.Item(0).idRango)
            parameters(4) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRangoPerdidaPerfil.Item(0).idTipoMacroproceso)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblRangoPerdidaPerfil.Merge(resultDb.Tables(0))

            ' Returned rows fill only idAmenaza and descripcionAmenaza in TblRangoPerdidaPerfil.
            Return result
        End Function

        ''' <summary>
        ''' For one study and one protection level, counts distinct threats in each loss range. It
        ''' fills the range bars that sit between the per-level counts and the per-range threat
        ''' list.
        ''' </summary>
        Public Function ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudioPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio Implements IDaoConsolidadoRRTipoProcesoProceso.ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudioPorTipoProceso
            ' Uses the same steps as the other methods, with DsRangoPerdidaEstudio for both input
            ' and output.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim cmdBuilder As String = ""
            Dim resultDb As DataSet
            Dim parameters() As CmdParameter
            Dim result As DsRangoPerdidaEstudio

            ' Because @idNivel fixes a single level, nr.colorNivel is the same on every row, so
            ' effectively there is one row per loss range, carrying valorInicial and valorFinal.
            ' Ranges that have no matching threats produce no row at all, rather than a zero
            ' count.
            cmdBuilder = "SELECT rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.colorNivel, COUNT(DISTINCT ea.idAmenaza) AS totalAmenazasPorNivel FROM " & _
                        "Empresa emp, Estudio e, EstudioAmenaza ea, RangoPerdidaEmpresa rpe, NivelRiesgo nr, Amenaza a, Monitoreo m, " & _
                        "ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee WHERE emp.idEmpresa = @idEmpresa " & _
                        "AND e.idEstudio = @idEstudio AND e.idTipoMacroproceso = @idTipoMacroproceso AND m.estadoMonitoreo = 3 AND nr.idNivel = @idNivel AND emp.idEmpresa = e.idEmpresa " & _
                        "AND e.idEstudio = m.idEstudio AND emp.idEmpresa = ea.idEmpresa AND ea.idAmenaza = a.idAmenaza " & _
                        "AND a.idEmpresa = emp.idEmpresa " & _
                        "AND ea.idEstudio = e.idEstudio AND ea.seleccion = 1 AND ea.tieneControl = 1 AND ea.idProteccionEmpresaMonitoreo = pee.idProteccionEmpresa " & _
                        "AND pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel AND ea.idRangoDDControles = rpe.idRango " & _
                        "GROUP BY rpe.idRango, rpe.valorInicial, rpe.valorFinal, nr.colorNivel"

            result = New DsRangoPerdidaEstudio
            resultDb = New DataSet
            ' Four slots: company, study, level and macroprocess type. No range is passed, because
            ' the query groups by range.
            parameters = New CmdParameter(3) {}
            ' Only the first TblRangoPerdidaEstudio row is read, and it must not be empty.
            parameters(0) = New CmdParameter("@idEmpresa", datosConsulta.TblRangoPerdidaEstudio.Item(0).idEmpresa)
            parameters(1) = New CmdParameter("@idEstudio", datosConsulta.TblRangoPerdidaEstudio.Item(0).idEstudio)
            parameters(2) = New CmdParameter("@idNivel", datosConsulta.TblRangoPerdidaEstudio.Item(0).idNivel)
            parameters(3) = New CmdParameter("@idTipoMacroproceso", datosConsulta.TblRangoPerdidaEstudio.Item(0).idTipoMacroproceso)

            'Ejecuta el query
            db.ExecuteQuery(resultDb, cmdBuilder, CommandType.Text, parameters)

            'Migrar los datos al dataset tipado
            result.TblRangoPerdidaEstudio.Merge(resultDb.Tables(0))

            ' The caller gets one row per loss range, each with its bounds, the level color and
            ' the distinct threat count.
            Return result
        End Function

    End Class

End Namespace
