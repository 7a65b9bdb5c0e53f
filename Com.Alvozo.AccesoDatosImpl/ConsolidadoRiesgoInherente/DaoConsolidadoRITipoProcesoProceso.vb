' One query returns, for a company and macroprocess type, one row per study with its count of
' study threats and its average inherent risk, as a DsEstudio. It follows the same pattern as the
' other consolidation classes: the service comes from LocalizadorAccesoDatos, SQL text fills a
' DataSet, and the first table is merged into the typed result.
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace ConsolidadoRiesgoInherente
    Public Class DaoConsolidadoRITipoProcesoProceso
        Implements IDaoConsolidadoRITipoProcesoProceso

        ''' <summary>
        '''  Permite consultar los procesos de acuerdo a su valor de riesgo inherente y empresa
        ''' </summary>
        ''' <param name="idTipoProceso">identificador del tipo de proceso</param>
        ''' <param name="idEmpresa">identificador de la empresa</param>
        ''' <returns>DsEstudio</returns>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsEstudio Implements IDaoConsolidadoRITipoProcesoProceso.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso
            Dim cmd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim objDsEstudio As New DsEstudio
            Dim ds As New DataSet

            ' Empresa is joined only to return its id and to anchor the company filter. Each study
            ' threat must belong to the study's company and have a company inherent risk, or it
            ' drops out. COUNT(est.idEstudio) therefore counts those joined study-threat rows per
            ' study. Example: a study with threats of risk 2, 3 and 5 gives TotalAmenazas = 3 and
            ' valorRiesgoInherente = ROUND(3.33) = 3.
            cmd.ExecuteQuery(ds, _
            "SELECT e.idEmpresa, " & _
                "est.idEstudio, " & _
                "est.nombreEstudio,COUNT(est.idEstudio) AS TotalAmenazas, " & _
                "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) as valorRiesgoInherente , " & _
                "est.idTipoMacroproceso " & _
            "FROM Estudio est,EstudioAmenaza ea, Empresa e, RiesgoInherente ri, " & _
                "RiesgoInherenteEmpresa rie " & _
            "WHERE(e.idEmpresa = @idEmpresa) " & _
                 "AND  e.idEmpresa=est.idEmpresa " & _
                 "AND  est.idEstudio= ea.idEstudio " & _
                 "AND ea.idEmpresa = est.idEmpresa " & _
                 "AND ea.idRiesgoInherente = ri.idRiesgo " & _
                 "AND ri.idRiesgo = rie.idRiesgo " & _
                 "AND rie.idEmpresa = ea.idEmpresa " & _
                 "AND  est.idTipoMacroproceso = @idTipoMacroproceso " & _
            "GROUP BY e.idEmpresa,est.idEstudio, " & _
                "est.nombreEstudio,est.idTipoMacroproceso", _
                CommandType.Text, _
                New CmdParameter() { _
                    New CmdParameter("@idEmpresa", idEmpresa), _
                    New CmdParameter("@idTipoMacroproceso", idTipoProceso)})

            ' Typed columns are filled by name, so the aliases must match TblEstudio.
            objDsEstudio.TblEstudio.Merge(ds.Tables(0))
            Return objDsEstudio
        End Function
    End Class
End Namespace
