' Reads a risk study's threat data narrowed to the segments of a generating agent, through the
' EstudioAmenazaSegmento links between study threats and segments. Each query method resolves the
' IDataBase service, runs a parameterized SQL text query into a plain DataSet and merges its first
' table into a typed DataSet table. The counting method instead returns a single scalar. The
' queries go from per-segment averages, to per-level counts for one segment, to that segment's
' threat list and its filter by probability and impact value. No state is kept between calls, and
' nothing is written to the database.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
''' <summary>
''' Holds no fields; each method resolves the database service itself.
''' </summary>
Public Class DaoEstudioAgenteSegmento
    Implements IDaoEstudioAgenteSegmento

    ''' <summary>
    ''' This is the segment counterpart of the agent-level filter: it returns one agent's threats in
    ''' one segment of one study whose probability value and impact value match the arguments. All
    ''' five arguments are bound as parameters rather than concatenated into the SQL.
    ''' </summary>
    Public Function ConsultarAmenazasPoridSegmentoAndidAgenteAndValorProbabilidadAndValorImpacto(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) Implements IDaoEstudioAgenteSegmento.ConsultarAmenazasPoridSegmentoAndidAgenteAndValorProbabilidadAndValorImpacto
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Agent and segment come from EstudioAmenazaSegmento, and the output s.idAgente comes from
        ' the Segmento row matched by idSegmento alone. Probability texts come through
        ' FrecuenciaOcurrenciaEmpresa and ProbabilidadEmpresa, and impact texts through
        ' RangoPerdidaEmpresa and ImpactoEmpresa. All four must share one idEmpresa, and a threat
        ' missing any of them is dropped. With valorProbabilidad 2 and valorImpacto 5, only rows
        ' with exactly 2 and 5 remain, in no set order.
        Dim sql As String = "SELECT  a.idAmenaza, a.descripcionAmenaza, s.idSegmento, s.idAgente, " &
                            "d.texto AS descripcionProbabilidad ,p.valorProbabilidad, " &
                            "di.texto AS descripcionImpacto, " &
                            "i.valorImpacto " &
                        "FROM Amenaza a, AgenteGenerador ag, EstudioAmenazaSegmento eas, EstudioAmenaza ea, " &
                                "DescripcionModificada d," &
                                "Probabilidad p, FrecuenciaOcurrenciaEmpresa foe, " &
                                "ProbabilidadEmpresa pe, DescripcionModificada di," &
                                "Impacto i, RangoPerdidaEmpresa rpe, ImpactoEmpresa ie, Segmento s " &
                        "WHERE " &
                        "eas.idSegmento = @idSegmento AND " &
                        "eas.idAgente = @idAgente AND " &
                        "ea.idEstudio = @idEstudio AND " &
                            "ag.idAgente = eas.idAgente AND " &
                            "s.idSegmento = eas.idSegmento AND " &
                            "ea.idEstudioAmenaza = eas.idEstudioAmenaza AND " &
                            "ea.idAmenaza = a.idAmenaza AND " &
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
        ' Bound 4 means five parameters, one for each @ name in the SQL.
        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idAgente", idAgente)
        params(2) = New CmdParameter("@idSegmento", idSegmento)
        params(3) = New CmdParameter("@valorProbabilidad", valorProbabilidad)
        params(4) = New CmdParameter("@valorImpacto", valorImpacto)
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        ' Fills the same typed table as the segment threat list further down; columns not selected
        ' here get no value.
        oDs.TblEstudioAmenaza.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

    ' P42 S
    Public Function ConsultarRiesgoInherentePorSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento Implements IDaoEstudioAgenteSegmento.ConsultarRiesgoInherentePorSegmento
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Gives one row per segment of the agent in the study, with its count of distinct threats
        ' and its rounded mean inherent risk. Segments are matched on both idSegmento and
        ' idAgente, so another agent's segment row is not joined. Converting to float keeps the
        ' fraction: risks 2, 2 and 3 average 2.33 and round to 2, while 2 and 3 average 2.5 and
        ' round to 3. Segments with no threat in the study give no row.
        Dim sql As String = "SELECT ea.idEstudio, eas.idAgente, s.idSegmento, s.nombreSegmento, COUNT(DISTINCT ea.idAmenaza) AS TotalAmenazas, " & _
                            "ROUND(AVG(CONVERT(float,ri.valorRiesgoInherente)),0) AS RiesgoInherente " & _
                            "FROM EstudioAmenazaSegmento eas,AgenteGenerador ag, Segmento s, EstudioAmenaza ea, RiesgoInherente ri " & _
                            "WHERE ea.idEstudio = @idEstudio AND eas.idAgente = @idAgente AND ea.idRiesgoInherente = ri.idRiesgo AND " & _
                            "eas.idSegmento = s.idSegmento AND eas.idAgente = s.idAgente AND eas.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                            "ag.idEmpresa = ea.idEmpresa " & _
                            "GROUP BY ea.idEstudio, eas.idAgente, s.idSegmento, s.nombreSegmento"

        Dim oDs As New DsEstudioAmenazaSegmento
        Dim oDsInterno As New DataSet()
        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idAgente", idAgente)
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        ' Rows land in TblEstudioAmenazaSegmento, matched to its columns by the SELECT aliases.
        oDs.TblEstudioAmenazaSegmento.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

    ' P46
    Public Function ObtenerTotalAmenazasPorNivelAndSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer) As DsAmenazasPorNivelRiesgo Implements IDaoEstudioAgenteSegmento.ObtenerTotalAmenazasPorNivelAndSegmento
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Counts threats per risk level for one segment of one agent in one study, with the level
        ' color. Unlike the agent-level count, COUNT(DISTINCT ea.idAmenaza) counts a threat once
        ' even when it appears in several joined rows at the same level; for example, two rows of
        ' threat 7 at level 2 give TotalAmenazas 1. Levels without threats give no row.
        Dim sql As String = "SELECT nr.idNivel, nr.colorNivel, eas.idSegmento, eas.idAgente, COUNT(DISTINCT ea.idAmenaza) AS TotalAmenazas " & _
                        "FROM EstudioAmenazaSegmento eas,AgenteGenerador ag, Segmento s, EstudioAmenaza ea, RiesgoInherente ri, NivelRiesgo nr " & _
                        "WHERE ea.idEstudio = @idEstudio AND eas.idAgente = @idAgente AND eas.idSegmento = @idSegmento AND " & _
                        "ea.idRiesgoInherente = ri.idRiesgo AND s.idAgente = eas.idAgente AND s.idSegmento = eas.idSegmento AND eas.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                        "ag.idEmpresa = ea.idEmpresa AND " & _
                        "ri.idNivel = nr.idNivel " & _
                        "GROUP BY nr.idNivel, nr.colorNivel, eas.idSegmento, eas.idAgente"
        Dim oDs As New DsAmenazasPorNivelRiesgo
        Dim oDsInterno As New DataSet()
        ' Bound 2 means three parameters.
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idAgente", idAgente)
        params(2) = New CmdParameter("@idSegmento", idSegmento)
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        oDs.TblAmenazasPorNivelRiesgo.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

    Public Function ConsultarAmenazasPoridAgenteGeneradorAndidSegmentoAndidEstudio(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer) As DsEstudioAmenaza Implements IDaoEstudioAgenteSegmento.ConsultarAmenazasPoridAgenteGeneradorAndidSegmentoAndidEstudio
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Lists one agent's threats in one segment of one study with probability, impact and
        ' inherent-risk values, their three DescripcionModificada texts (d, di, dr) and the level
        ' color. Every lookup is an inner join. A threat is left out if it lacks a company
        ' description, a Criticidad row for its impact, probability and risk, or a NivelRiesgo
        ' row. Rows are ordered by idAmenaza.
        Dim sql As String = "SELECT  a.idAmenaza ,a.descripcionAmenaza, " & _
                            "d.texto as descripcionProbabilidad, " & _
                            "p.valorProbabilidad," & _
                            "di.texto as descripcionImpacto, " & _
                            "i.valorImpacto, " & _
                            "dr.texto as descripcionRiesgoInherente, " & _
                            "ri.valorRiesgoInherente, " & _
                            "ea.idRiesgoInherente, nr.colorNivel " & _
                        "FROM Amenaza a, " & _
                            "EstudioAmenazaSegmento eas, " & _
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
                            "eas.idAgente = @idAgente AND " & _
                            "eas.idSegmento = @idSegmento AND " & _
                            "ea.idEstudio = @idEstudio AND " & _
                            "eas.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
                            "ea.idAmenaza = a.idAmenaza AND " & _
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
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idEstudio", idEstudio)
        params(1) = New CmdParameter("@idAgente", idAgente)
        params(2) = New CmdParameter("@idSegmento", idSegmento)
        db.ExecuteQuery(oDsInterno, sql, CommandType.Text, params)
        oDs.TblEstudioAmenaza.Merge(oDsInterno.Tables(0))
        Return oDs
    End Function

    ''' <summary>
    ''' Returns how many EstudioAmenazaSegmento rows refer to the segment id, across all studies and
    ''' agents; 0 means no study threat is linked to it.
    ''' </summary>
    Public Function ContarSegmentoEnEstudioAmenazaSegmento(ByVal id As Integer) As Integer Implements IDaoEstudioAgenteSegmento.ContarSegmentoEnEstudioAmenazaSegmento
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim sql As String = "SELECT COUNT(*) FROM EstudioAmenazaSegmento WHERE idSegmento = @idSegmento"
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idSegmento", id)
        ' COUNT(*) without GROUP BY always yields one row, so ExecuteScalar returns a number even
        ' when nothing matches, and CInt gives 0 in that case.
        Return CInt(db.ExecuteScalar(sql, CommandType.Text, params))
    End Function

End Class
End Namespace
