' Reads risk-study threat data grouped by generating agent. Every method follows the same path: it
' fetches the IDataBase service from LocalizadorAccesoDatos, runs a parameterized SQL text query
' into a plain DataSet, then merges that DataSet's first table into the matching typed DataSet
' table and returns the typed DataSet. The methods share no state, need no call order and only
' read from the database.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
''' <summary>
''' Holds no fields; each call resolves its own database service, so one instance can serve any
''' number of calls.
''' </summary>
Public Class DaoEstudioAgente
    Implements IDaoEstudioAgente

    ' P43
    Public Function ObtenerTotalAmenazasPorNivel(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsAmenazasPorNivelRiesgo Implements AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAgente.ObtenerTotalAmenazasPorNivel
        ' Resolved on every call rather than cached; DirectCast throws InvalidCastException if the
        ' registered service does not implement IDataBase.
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Counts one agent's threat rows in one study per risk level, keyed by level id and color.
        ' Tables are joined through WHERE conditions, so these are inner joins: a threat whose
        ' inherent risk has no NivelRiesgo row is left out. COUNT(eam.idAmenaza) counts joined
        ' rows. For example, two threat rows at level 3 and one at level 1 give two result rows,
        ' with TotalAmenazas 2 and 1. Levels without threats give no row rather than a zero.
        Dim sql As String = "SELECT nr.idNivel, nr.colorNivel, eaa.idAgente, COUNT(eam.idAmenaza) AS TotalAmenazas " & _
            "FROM EstudioAmenazaAgente eaa,AgenteGenerador ag, EstudioAmenaza eam, RiesgoInherente ri, NivelRiesgo nr " & _
            "WHERE eam.idEstudio = @idEstudio AND eaa.idAgente = @idAgente AND " & _
            "eam.idRiesgoInherente = ri.idRiesgo AND ag.idAgente = eaa.idAgente AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza AND " & _
            "ag.idEmpresa = eam.idEmpresa AND " & _
            "ri.idNivel = nr.idNivel " & _
            "GROUP BY nr.idNivel, nr.colorNivel, eaa.idAgente"
        Dim oDs As New DsAmenazasPorNivelRiesgo
        Dim oDsInterno As New DataSet()
        ' A VB array bound names the last index, so params(1) holds two entries; raise the bound
        ' when adding a parameter.
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idAgente", idAgente)
        ' The SELECT aliases must match the typed table's column names for the merged rows to fill
        ' those columns.
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        ' With default settings, DataTable.Merge adds any source column the typed table lacks.
        ' Tables(0) relies on ExecuteQuery leaving at least one table in oDsInterno.
        oDs.TblAmenazasPorNivelRiesgo.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

    ' P42 A
    Public Function ConsultarRiesgoInherentePorAgenteGenerador(ByVal idEstudio As Integer) As DsEstudioAmenazaAgente Implements IDaoEstudioAgente.ConsultarRiesgoInherentePorAgenteGenerador
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Gives one row per agent in the study, with its count of distinct threats and the mean of
        ' their inherent-risk values. Converting to float before AVG keeps the fraction: values 3
        ' and 4 average 3.5, and ROUND(...,0) gives 4, where an integer AVG would give 3. Agents
        ' with no threat in the study return no row.
        Dim sql As String = "SELECT eam.idEstudio, ag.idAgente, ag.nombreAgente, COUNT(DISTINCT eam.idAmenaza) AS TotalAmenazas, " & _
                        "ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RiesgoInherente " & _
                        "FROM EstudioAmenazaAgente eaa,AgenteGenerador ag, EstudioAmenaza eam, RiesgoInherente ri " & _
                        "WHERE eam.idEstudio = @idEstudio AND eam.idRiesgoInherente = ri.idRiesgo AND " & _
                        "ag.idAgente = eaa.idAgente AND eaa.idEstudioAmenaza = eam.idEstudioAmenaza AND " & _
                        "ag.idEmpresa = eam.idEmpresa " & _
                        "GROUP BY eam.idEstudio, ag.idAgente, ag.nombreAgente"
        Dim oDs As New DsEstudioAmenazaAgente
        Dim oDsInterno As New DataSet()
        ' There is one parameter, so the array bound is 0.
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        oDs.TblEstudioAmenazaAgente.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

    ' P44 A
    Public Function ConsultarAmenazasPoridAgenteGeneradorAndidEstudio(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenaza Implements IDaoEstudioAgente.ConsultarAmenazasPoridAgenteGeneradorAndidEstudio
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Lists one agent's threats in one study with their probability, impact and inherent-risk
        ' values, their descriptions and the level color. DescripcionModificada is joined three
        ' times (d, di, dr), once for each text. The per-company tables foe, pe, rpe, ie and rie
        ' are tied to one idEmpresa. Every join is inner, so a threat missing any lookup row is
        ' dropped, including a Criticidad row for its impact, probability and risk. Rows are
        ' ordered by idAmenaza.
        Dim sql As String = "SELECT  a.idAmenaza ,a.descripcionAmenaza, " & _
                            "d.texto as descripcionProbabilidad, " & _
                            "p.valorProbabilidad," & _
                            "di.texto as descripcionImpacto, " & _
                            "i.valorImpacto, " & _
                            "dr.texto as descripcionRiesgoInherente, " & _
                            "ri.valorRiesgoInherente, " & _
                            "ea.idRiesgoInherente, nr.colorNivel " & _
                        "FROM Amenaza a, " & _
                            "EstudioAmenazaAgente eaa, " & _
                            "EstudioAmenaza ea, " & _
                                "DescripcionModificada d, " & _
                                "Probabilidad p, " & _
                                "FrecuenciaOcurrenciaEmpresa foe, " & _
                                "ProbabilidadEmpresa pe, " & _
                                "DescripcionModificada di, " & _
                                "Impacto i, " & _
                                "RangoPerdidaEmpresa rpe, " & _
                                "ImpactoEmpresa ie, " & _
                                "DescripcionModificada dr, " & _
                                "RiesgoInherente ri, " & _
                                "RiesgoInherenteEmpresa rie , " & _
                                "Criticidad c, NivelRiesgo nr " & _
                        "WHERE " & _
                            "eaa.idAgente = @idAgente AND " & _
                            "ea.idEstudio = @idEstudio AND " & _
                            "eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                            "ea.idAmenaza=a.idAmenaza AND " & _
                                "ea.idFrecuencia = foe.idFrecuencia AND " & _
                                "foe.idProbabilidad = p.idProbabilidad AND " & _
                                "p.idProbabilidad = pe.idProbabilidad AND " & _
                                "pe.idDescripcion = d.idDescripcion AND " & _
                                "foe.idEmpresa = pe.idEmpresa AND " & _
                                "ea.idRango = rpe.idRango AND " & _
                                "rpe.idImpacto=i.idImpacto AND " & _
                                "i.idImpacto=ie.idImpacto AND " & _
                                "ie.idDescripcion = di.idDescripcion AND " & _
                                "rpe.idEmpresa = ie.idEmpresa AND " & _
                                "ie.idEmpresa = pe.idEmpresa AND " & _
                                "ea.idRiesgoInherente = ri.idRiesgo AND " & _
                                "ri.idRiesgo = rie.idRiesgo AND " & _
                                "rie.idDescripcion=dr.idDescripcion AND " & _
                                "rie.idEmpresa = ie.idEmpresa AND " & _
                                "c.idImpacto = i.idImpacto AND " & _
                                "c.idProbabilidad = p.idProbabilidad AND " & _
                                "c.idRiesgo=ri.idRiesgo AND " & _
                                "ri.idNivel =nr.idNivel " & _
                        "ORDER BY a.idAmenaza "
        Dim oDs As New DsEstudioAmenaza
        Dim oDsInterno As New DataSet()
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idAgente", idAgente)
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        ' TblEstudioAmenaza is also filled by the probability/impact filter below.
        oDs.TblEstudioAmenaza.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

    ''' <summary>
    ''' Returns the agent's threats in the study whose probability value and impact value both equal
    ''' the given ones.
    ''' </summary>
    Public Function ConsultarAmenazasPoridAgenteAndValorProbabilidadAndValorImpacto(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) Implements IDaoEstudioAgente.ConsultarAmenazasPoridAgenteAndValorProbabilidadAndValorImpacto
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Uses the same probability and impact chain as the listing above, without the
        ' inherent-risk, Criticidad and level joins. It keeps only agents whose company matches
        ' the threat row's company. With valorProbabilidad 3 and valorImpacto 4, only rows whose
        ' joined values are exactly 3 and 4 remain. There is no ORDER BY, so the row order is up
        ' to the database.
        Dim sql As String = "SELECT  a.idAmenaza, a.descripcionAmenaza, ag.idAgente, " &
                            "d.texto AS descripcionProbabilidad ,p.valorProbabilidad, " &
                            "di.texto AS descripcionImpacto, " &
                            "i.valorImpacto " &
                        "FROM Amenaza a, AgenteGenerador ag, EstudioAmenazaAgente eaa, EstudioAmenaza ea, " &
                                "DescripcionModificada d," &
                                "Probabilidad p, FrecuenciaOcurrenciaEmpresa foe, " &
                                "ProbabilidadEmpresa pe, DescripcionModificada di," &
                                "Impacto i, RangoPerdidaEmpresa rpe, ImpactoEmpresa ie " &
                        "WHERE " &
                            "ag.idAgente = @idAgente AND " &
                            "ea.idEstudio = @idEstudio AND " &
                            "ag.idAgente = eaa.idAgente AND " &
                            "ea.idEstudioAmenaza = eaa.idEstudioAmenaza AND " &
                            "ea.idAmenaza=a.idAmenaza AND " &
                            "ag.idEmpresa = ea.idEmpresa AND " &
                                "ea.idFrecuencia = foe.idFrecuencia AND " &
                                "foe.idProbabilidad = p.idProbabilidad AND " &
                                "p.idProbabilidad = pe.idProbabilidad AND " &
                                "pe.idDescripcion = d.idDescripcion AND " &
                                "foe.idEmpresa = pe.idEmpresa AND " &
                                "ea.idRango = rpe.idRango AND " &
                                "rpe.idImpacto=i.idImpacto AND " &
                                "i.idImpacto=ie.idImpacto AND " &
                                "ie.idDescripcion = di.idDescripcion AND " &
                                "rpe.idEmpresa = ie.idEmpresa AND " &
                                "ie.idEmpresa = pe.idEmpresa AND " &
                                "p.valorProbabilidad = @valorProbabilidad AND " &
                                "i.valorImpacto = @valorImpacto"

        Dim oDs As New DsEstudioAmenaza
        Dim oDsInterno As New DataSet()
        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idAgente", idAgente)
        params(2) = New CmdParameter("@valorProbabilidad", valorProbabilidad)
        params(3) = New CmdParameter("@valorImpacto", valorImpacto)
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        ' Any TblEstudioAmenaza column this query does not select gets no value in the merged
        ' rows.
        oDs.TblEstudioAmenaza.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

End Class
End Namespace
