Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos
''' <summary>
''' Methods without an IDataBase argument get the database from LocalizadorAccesoDatos themselves.
''' Methods that take one run on the instance the caller passes, so several calls can share it.
''' Every value is sent as a named parameter, never concatenated into the SQL.
''' </summary>
Public Class DaoEstudioArea
    Implements IDaoEstudioArea

    ''' <summary>
    ''' Deletes by key only, so an unknown id affects zero rows.
    ''' </summary>
    Public Sub EliminarEstudioArea(ByVal id As Integer, ByVal db As IDataBase) Implements IDaoEstudioArea.EliminarEstudioArea
        Dim cmd As String = _
            "DELETE FROM EstudioArea WHERE idEstudioArea = @idEstudioArea"

        ' In VB the number in Dim params(0) is the last index, not the length, so this array holds
        ' one parameter; params(2) and params(4) elsewhere in the class hold three and five.
        Dim params(0) As CmdParameter
        params(0) = New CmdParameter("@idEstudioArea", id)

        ' Nothing is returned, so a caller cannot tell from this method whether the id existed.
        ' The statement names only EstudioArea and leaves untouched the rows that other queries
        ' here join on idEstudioArea, such as EstudioAmenazaArea, EstudioAreaMonitoreo and
        ' EstudioOficina.
        db.ExecuteCommand(cmd, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Creates one EstudioArea row linking an area, a study and a user, then gives back the
    ''' identity the database assigned. Only idArea, idEstudio and idUsuario are listed in the
    ''' INSERT, so every other EstudioArea column, including the monitoring, audit and
    ''' seleccionImprimir columns the later methods read, starts with its default or NULL.
    ''' </summary>
    Public Function InsertarEstudioArea(ByVal estudioArea As DsEstudioArea.TblEstudioAreaRow, _
                                ByVal db As IDataBase) As Integer Implements IDaoEstudioArea.InsertarEstudioArea
        ' SCOPE_IDENTITY in the same batch returns the identity created by this INSERT, not one
        ' made by a trigger. It arrives as a numeric value, hence the CInt.
        Dim cmd As String = _
            "INSERT INTO EstudioArea (" & _
            "	idArea," & _
            "	idEstudio, idUsuario" & _
            ") VALUES(" & _
            "	@idArea," & _
            "	@idEstudio,@idUsuario" & _
            "); " & _
            "SELECT SCOPE_IDENTITY(); "

        ' The three values are read from the typed row, so the row must already carry the area,
        ' study and user it links before it is passed in.
        Dim params(2) As CmdParameter
        params(0) = New CmdParameter("@idArea", estudioArea.idArea)
        params(1) = New CmdParameter("@idEstudio", estudioArea.idEstudio)
        params(2) = New CmdParameter("@idUsuario", estudioArea.idUsuario)

        ' The row's idEstudioArea is assigned only after ExecuteScalar returns, so an exception
        ' from the call leaves the row's key as it was.
        Dim id As Integer = CInt(db.ExecuteScalar(cmd, CommandType.Text, params))
        ' The new key is written back into the passed row, so callers holding that row see the id
        ' without querying again.
        estudioArea.idEstudioArea = id

        ' The returned number and the row's idEstudioArea are the same value after a successful
        ' call.
        Return id
    End Function

    ''' <summary>
    ''' Lists every area linked to one study, one row per matching EstudioArea row, sorted by
    ''' idArea. The comma join with ea.idArea = a.idArea acts as an inner join, so an EstudioArea
    ''' whose idArea has no AreaOrganizacional row is left out. An unknown idEstudio gives an empty
    ''' TblEstudioArea, not an error.
    ''' </summary>
    Public Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarAreasPorIdEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' idArea is converted first because int + varchar would make SQL Server try to turn the
        ' text into an int and fail. For example, area 12 named "Ventas" gives "12 - Ventas".
        Dim cmd As String = _
            "SELECT a.idArea, a.nombreArea, " & _
            "a.tieneOficinas, ea.idEstudioArea, " & _
            "ea.idEstudio, (" & _
                "Convert(varchar, a.idArea)+ ' - '" & _
                "+a.nombreArea) as identificadorNombre " & _
            "FROM AreaOrganizacional a,EstudioArea ea " & _
            "WHERE ea.idEstudio = @idEstudio AND " & _
            "ea.idArea=a.idArea " & _
            "ORDER BY a.idArea"

        ' The result is read into a plain DataSet and then merged into the typed one, so the typed
        ' table keeps its schema and receives the rows by column name.
        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        ' The SQL is a single SELECT, so only the first table of data is used afterwards.
        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' Columns are matched to the typed table by name. A result column the table lacks is added
        ' as an extra untyped column, and a misspelled alias leaves the typed column DBNull.
        ds.TblEstudioArea.Merge(data.Tables(0))

        ' DaoEstudioArea declares no fields, so each call builds fresh datasets and calls on the
        ' same instance share no state.
        Return ds
    End Function


    ''' <summary>
    ''' Returns the threats recorded for one area of a study, each with its probability, impact and
    ''' inherent-risk labels and values, the risk level colour, and the company, method and area
    ''' names, sorted by idAmenaza. A threat is kept only when it belongs to a category marked
    ''' seleccionCategoria = 1 in that same study.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioAmenaza Implements IDaoEstudioArea.ConsultarAmenazasPorIdEstudioArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' All the company conditions tie foe, pe, ie, rpe and rie to one idEmpresa, so every
        ' description text comes from the threat's own company. Criticidad is not selected, only
        ' joined. Any row whose impact, probability and inherent-risk combination has no
        ' Criticidad entry is dropped.
        Dim cmd As String = _
        "SELECT a.idAmenaza ,a.descripcionAmenaza, d.texto as descripcionProbabilidad " & _
              ", p.valorProbabilidad,di.texto as descripcionImpacto" & _
                    ", i.valorImpacto, dr.texto as descripcionRiesgoInherente" & _
                      ", ri.valorRiesgoInherente, ea.idRiesgoInherente" & _
                      ", nr.colorNivel" & _
                      ", e.nombreEmpresa, m.nombreMetodo, ao.nombreArea, ao.idArea " & _
        "FROM Amenaza a, EstudioAmenazaArea eao, EstudioAmenaza ea, " & _
            "DescripcionModificada d, Probabilidad p, FrecuenciaOcurrenciaEmpresa foe, " & _
            "ProbabilidadEmpresa pe, DescripcionModificada di, Impacto i, " & _
            "RangoPerdidaEmpresa rpe, ImpactoEmpresa ie, DescripcionModificada dr, " & _
            "RiesgoInherente ri, RiesgoInherenteEmpresa rie , Criticidad c, NivelRiesgo nr," & _
            " Empresa e, MetodoEvaluacion m, AreaOrganizacional ao, EstudioArea ear " & _
        "WHERE eao.idEstudioArea = @idEstudioArea  AND " & _
              "eao.idEstudioAmenaza=ea.idEstudioAmenaza AND " & _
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
              "ie.idEmpresa = ea.idEmpresa AND " & _
              "ie.idEmpresa = pe.idEmpresa AND " & _
              "ea.idRiesgoInherente = ri.idRiesgo AND " & _
              "ri.idRiesgo = rie.idRiesgo AND " & _
              "rie.idDescripcion=dr.idDescripcion AND " & _
              "rie.idEmpresa = ie.idEmpresa and " & _
              "c.idImpacto = i.idImpacto and " & _
              "c.idProbabilidad = p.idProbabilidad and " & _
              "c.idRiesgo=ri.idRiesgo and " & _
              "ri.idNivel =nr.idNivel AND " & _
              "e.idEmpresa = ea.idEmpresa AND " & _
              "m.idMetodo = e.idMetodo AND " & _
              "ear.idEstudio = ea.idEstudio AND " & _
              "eao.idEstudioArea = ear.idEstudioArea AND " & _
              "ao.idArea = ear.idArea AND " & _
              "a.idAmenaza IN (SELECT RiesgoAmenaza.idAmenaza " & _
                                    "FROM RiesgoAmenaza INNER JOIN " & _
                                            "RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idRiesgoAmenaza = " & _
                                                                     "RiesgoAmenaza.idRiesgoAmenaza INNER JOIN " & _
                                            " EstudioCategoria ON EstudioCategoria.idEstudioCategoria = " & _
                                                                  "RiesgoAmenazaEstudio.idEstudioCategoria " & _
                                    "WHERE EstudioCategoria.idEstudio = ear.idEstudio AND " & _
                                           "EstudioCategoria.seleccionCategoria = 1) " & _
        "ORDER BY a.idAmenaza "
        ' The IN subquery is tied to the outer row through ear.idEstudio, so the selected-category
        ' check uses the study the area belongs to. A threat that sits in several selected
        ' categories is not repeated by IN, because IN only tests membership. An idEstudioArea
        ' with no EstudioAmenazaArea rows gives an empty TblEstudioAmenaza.
        Dim ds As New DsEstudioAmenaza
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' The aliases such as descripcionProbabilidad, descripcionImpacto and
        ' descripcionRiesgoInherente are what tie the result to the typed TblEstudioAmenaza
        ' columns of the same names.
        ds.TblEstudioAmenaza.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Returns the threats of one area whose probability and impact match the given values. For
    ''' example, valorProbabilidad 3 and valorImpacto 4 keep only threats whose frequency maps to a
    ''' probability with value 3 and whose loss range maps to an impact with value 4, both under the
    ''' threat's company. Unlike ConsultarAmenazasPorIdEstudioArea, there is no join to Criticidad,
    ''' RiesgoInherente or NivelRiesgo, so a threat is not dropped for lacking those entries.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEstudioAreaAndValorProbabilidadAndValorImpacto(ByVal idEstudioArea As Integer, _
                                                 ByVal valorProbabilidad As Integer, _
                                                 ByVal valorImpacto As Integer) As DsEstudioAmenaza Implements IDaoEstudioArea.ConsultarAmenazasPorIdEstudioAreaAndValorProbabilidadAndValorImpacto

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This filters on the valorProbabilidad and valorImpacto values, not on ids, so one call
        ' returns the threats of a single probability-impact cell. The company and
        ' selected-category rules are the same as in ConsultarAmenazasPorIdEstudioArea. There is
        ' no ORDER BY, so row order is not fixed.
        Dim cmd As String = _
        "SELECT a.idAmenaza, a.descripcionAmenaza, ear.idEstudioArea, " & _
        "dm1.texto as descripcionProbabilidad, p.valorProbabilidad, " & _
        "dm2.texto as descripcionImpacto, i.valorImpacto " & _
        "FROM Amenaza a, EstudioAmenaza ea, EstudioArea ear, EstudioAmenazaArea eaa," & _
             "Probabilidad p, Impacto i, ProbabilidadEmpresa pe, " & _
             "ImpactoEmpresa ie, FrecuenciaOcurrenciaEmpresa foe, RangoPerdidaEmpresa r, " & _
             "DescripcionModificada dm1, DescripcionModificada dm2 " & _
        "WHERE(ear.idEstudioArea = @idEstudioArea) AND ear.idEstudioArea = eaa.idEstudioArea AND " & _
              "eaa.idEstudioAmenaza = ea.idEstudioAmenaza AND " & _
              "ea.idAmenaza = a.idAmenaza AND " & _
              "p.valorProbabilidad = @valorProbabilidad AND " & _
              "p.idProbabilidad = foe.idProbabilidad AND " & _
              "foe.idFrecuencia = ea.idFrecuencia AND " & _
              "p.idProbabilidad = pe.idProbabilidad AND " & _
              "pe.idDescripcion = dm1.idDescripcion AND " & _
              "pe.idEmpresa = foe.idEmpresa AND " & _
              "i.valorImpacto = @valorImpacto AND " & _
              "i.idImpacto = r.idImpacto AND " & _
              "r.idRango = ea.idRango AND " & _
              "i.idImpacto = ie.idImpacto AND " & _
              "r.idEmpresa = ie.idEmpresa AND " & _
              "ie.idDescripcion = dm2.idDescripcion AND " & _
              "pe.idEmpresa = ie.idEmpresa AND " & _
              "ie.idEmpresa = ea.idEmpresa AND " & _
              "a.idAmenaza IN (SELECT RiesgoAmenaza.idAmenaza " & _
                                   "FROM RiesgoAmenaza INNER JOIN " & _
                                           "RiesgoAmenazaEstudio ON RiesgoAmenazaEstudio.idRiesgoAmenaza = " & _
                                                                    "RiesgoAmenaza.idRiesgoAmenaza INNER JOIN " & _
                                           " EstudioCategoria ON EstudioCategoria.idEstudioCategoria = " & _
                                                                 "RiesgoAmenazaEstudio.idEstudioCategoria " & _
                                   "WHERE EstudioCategoria.idEstudio = ear.idEstudio AND " & _
                                          "EstudioCategoria.seleccionCategoria = 1)"
        ' The rows carry ear.idEstudioArea but no colour, area name or inherent-risk columns, so
        ' those typed columns stay DBNull in the returned table.
        Dim ds As New DsEstudioAmenaza
        Dim data As New DataSet

        ' Three parameters are bound; the two values are compared against the value columns of
        ' Probabilidad and Impacto, not against their ids.
        Dim parameters(2) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
        parameters(1) = New CmdParameter("@valorProbabilidad", valorProbabilidad)
        parameters(2) = New CmdParameter("@valorImpacto", valorImpacto)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ds.TblEstudioAmenaza.Merge(data.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Unlike the other area queries, this also returns the area's idEmpresa.
    ''' </summary>
    Public Function ConsultarEstudioAreaPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarEstudioAreaPorIdEstudioArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Only idArea, nombreArea, idEstudioArea, idEstudio and idEmpresa are selected, so typed
        ' columns such as tieneOficinas and identificadorNombre stay DBNull. The inner join on
        ' idArea means an EstudioArea whose area row is missing gives an empty table.
        Dim cmd As String = _
            "SELECT a.idArea, a.nombreArea, ea.idEstudioArea, ea.idEstudio, " & _
            "a.idEmpresa FROM AreaOrganizacional a,EstudioArea ea " & _
            "WHERE ea.idEstudioArea = @idEstudioArea AND " & _
            "ea.idArea=a.idArea"

        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Averages the per-threat monitoring protection of one area from EstudioAmenazaArea. Because
    ''' the filter fixes one idEstudioArea and the GROUP BY keys all follow from it, the result has
    ''' at most one row. Only proteccionExistenteMonitoreo is computed; riesgoResidualMonitoreo and
    ''' idProteccionEmpresaMonitoreo are not selected, so they need values from the caller before
    ''' the row goes to GuardarPEyRRDeMonitoreoDeArea, which sends all three.
    ''' </summary>
    Public Function ObtenerPEdeEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioArea Implements IDaoEstudioArea.ObtenerPEdeEstudioArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Converting to float keeps the fractional part of the average, so 70, 85 and 90 give
        ' 81.67 after ROUND(..., 2). NULL values are left out of AVG. An area with no
        ' EstudioAmenazaArea rows returns no row at all rather than a zero.
        Dim cmd As String = _
            "SELECT ea.idEstudioArea, a.idArea,a.nombreArea, " & _
        "ROUND(AVG(CONVERT (float,eaa.proteccionExistenteMonitoreo)),2) as proteccionExistenteMonitoreo " & _
        "FROM   EstudioAmenazaArea eaa,EstudioArea ea, AreaOrganizacional a " & _
        "WHERE(eaa.idEstudioArea = @idEstudioArea) AND  " & _
            "eaa.idEstudioArea  = ea.idEstudioArea AND " & _
            "ea.idArea= a.idArea " & _
        "GROUP BY ea.idEstudioArea, a.idArea,a.nombreArea"

        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' The average lands in the typed proteccionExistenteMonitoreo column because the alias has
        ' the same name.
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds

    End Function


    ''' <summary>
    ''' Writes an area's current monitoring figures onto EstudioArea from the first row of the
    ''' dataset. This pairs with ObtenerPEdeEstudioArea, which fills the protection average for one
    ''' area, and ConsultarDatosDeAreasQuePertenecenAMonitoreoActualPorEstudio later reads these
    ''' same three columns back with their labels.
    ''' </summary>
    Public Sub GuardarPEyRRDeMonitoreoDeArea(ByVal estudioArea As DsEstudioArea) Implements IDaoEstudioArea.GuardarPEyRRDeMonitoreoDeArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim cmd As String = _
        "UPDATE EstudioArea " & _
        "SET proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
        "riesgoResidualMonitoreo = @riesgoResidualMonitoreo, " & _
        "idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo " & _
        "WHERE idEstudioArea = @idEstudioArea"

        ' Only the first row of TblEstudioArea is written, and an empty table raises an index
        ' error before the update runs. These figures go on EstudioArea itself; the per-round copy
        ' lives in EstudioAreaMonitoreo.
        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@proteccionExistenteMonitoreo", estudioArea.TblEstudioArea(0).proteccionExistenteMonitoreo)
        params(1) = New CmdParameter("@riesgoResidualMonitoreo", estudioArea.TblEstudioArea(0).riesgoResidualMonitoreo)
        params(2) = New CmdParameter("@idProteccionEmpresaMonitoreo", estudioArea.TblEstudioArea(0).idProteccionEmpresaMonitoreo)
        params(3) = New CmdParameter("@idEstudioArea", estudioArea.TblEstudioArea(0).idEstudioArea)

        ' An unknown idEstudioArea in the row matches no row and changes nothing.
        db.ExecuteCommand(cmd, CommandType.Text, params)

    End Sub

    ''' <summary>
    ''' Builds the monitoring history of one area in two steps. The inner query scores each threat
    ''' and scenario per monitoring round from the control answers; the outer query averages those
    ''' scores per round of the requested tipoMonitoreo. idEmpresa and idEstudio act both as filters
    ''' and as arguments to the two database functions, so they must belong together for the figures
    ''' to match.
    ''' </summary>
    Public Function ConsultarHistoricoPorIdEstudioArea(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioArea As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo Implements IDaoEstudioArea.ConsultarHistoricoPorIdEstudioArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Each inner row scores one threat and scenario in one monitoring round. Every answer is
        ' counted against a maximum of 5, so 4 answers summing to 14 give 14 / (4 * 5.0) * 100 =
        ' 70.00 protection and 100 - 70.00 = 30.00 residual risk. The 5.0 makes the divisor
        ' decimal, so an integer sum is not cut down by integer division.
        Dim cmd As String = _
                "SELECT TOP 5 EstudioAreaMonitoreo.idEstudioAreaMonitoreo, " & _
                "PromedioArea.idEstudioArea, " & _
                "Monitoreo.idMonitoreo, " & _
                "Cast(dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, " & _
                "AVG(PromedioArea.valorRI), " & _
                "AVG(PromedioArea.porcentajePE), 'VP') " & _
                "AS Int) AS idProteccionEmpresaMonitoreo, " & _
                "Cast(AVG(PromedioArea.porcentajePE) " & _
                "AS Decimal(5,2)) AS proteccionExistenteMonitoreo, " & _
                "Cast(AVG(PromedioArea.porcentajeRR) " & _
                "AS Decimal(5,2)) AS riesgoResidualMonitoreo, " & _
                "Monitoreo.fechaMonitoreo, " & _
                "dbo.fn_ProteccionMonitoreo(@idEmpresa, @idEstudio, " & _
                "AVG(PromedioArea.valorRI), " & _
                "AVG(PromedioArea.porcentajePE), 'CP') " & _
                "AS colorNivel " & _
                "FROM (SELECT GuiaAutoaseguramientoControl.idMonitoreo, Cast(dbo.fn_RiesgoInherente " & _
                "(@idEmpresa, @idEstudio, Amenaza.idAmenaza, " & _
                "EstudioEscenario.idEstudioEscenario, 0, 0, 'VI') " & _
                "AS Int) AS valorRI, " & _
                "Cast((SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajePE, " & _
                "Cast(100 - (SUM(GuiaAutoaseguramientoControl.valorRespuesta) / " & _
                "(Count(1) * 5.0) * 100) AS Decimal (5,2)) AS porcentajeRR, " & _
                "GuiaAutoaseguramientoControl.idEstudioArea, " & _
                "GuiaAutoaseguramientoControl.idArea, " & _
                "EstudioAmenaza.idEstudioAmenaza " & _
                "FROM EstudioAmenazaControl " & _
                "INNER JOIN EstudioAmenaza ON " & _
                "EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "INNER JOIN AmenazaControl ON " & _
                "EstudioAmenazaControl.idAmenazaControl = AmenazaControl.idAmenazaControl " & _
                "INNER JOIN Amenaza ON Amenaza.idAmenaza = EstudioAmenaza.idAmenaza AND " & _
                "Amenaza.idAmenaza = AmenazaControl.idAmenaza " & _
                "INNER JOIN EstudioEscenario ON EstudioEscenario.idEstudio = " & _
                "EstudioAmenaza.idEstudio AND " & _
                "EstudioEscenario.idEstudioEscenario = EstudioAmenazaControl.idEstudioEscenario " & _
                "INNER JOIN EstudioAmenazaEscenario ON " & _
                "EstudioAmenaza.idEstudioAmenaza = EstudioAmenazaEscenario.idEstudioAmenaza AND " & _
                "EstudioEscenario.idEstudioEscenario = EstudioAmenazaEscenario.idEstudioEscenario " & _
                "INNER JOIN Escenario ON Escenario.idEscenario = " & _
                "EstudioEscenario.idEscenario AND " & _
                "Escenario.idEmpresa = EstudioAmenaza.idEmpresa " & _
                "INNER JOIN Control ON Control.idControl = AmenazaControl.idControl " & _
                "INNER JOIN EstudioEscenarioAmenazaControl ON " & _
                "EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario = " & _
                "EstudioAmenazaEscenario.idEstudioAmenazaEscenario AND " & _
                "Control.idControl = EstudioEscenarioAmenazaControl.idControl " & _
                "INNER JOIN GuiaAutoaseguramientoControl ON " & _
                "EstudioAmenaza.idEstudioAmenaza = GuiaAutoaseguramientoControl.idEstudioAmenaza AND " & _
                "Control.idControl = GuiaAutoaseguramientoControl.idControl AND " & _
                "GuiaAutoaseguramientoControl.idEstudioAmenaza = EstudioAmenazaControl.idEstudioAmenaza " & _
                "WHERE EstudioAmenaza.idEstudio = @idEstudio AND EstudioAmenaza.idEmpresa = @idEmpresa AND " & _
                "EstudioAmenaza.tieneControl = 1 " & _
                "AND EstudioEscenarioAmenazaControl.idEstudioAmenazaEscenario IS NOT NULL AND " & _
                "GuiaAutoaseguramientoControl.idEstudioArea = IsNull(@idEstudioArea, GuiaAutoaseguramientoControl.idEstudioArea) " & _
                "GROUP BY GuiaAutoaseguramientoControl.idEstudioArea, GuiaAutoaseguramientoControl.idArea, " & _
                "EstudioAmenaza.idEstudioAmenaza, " & _
                "Amenaza.idAmenaza, EstudioEscenario.idEstudioEscenario, " & _
                "GuiaAutoaseguramientoControl.idMonitoreo " & _
                ") AS PromedioArea INNER JOIN AreaOrganizacional " & _
                "ON AreaOrganizacional.idArea = PromedioArea.idArea " & _
                "INNER JOIN Monitoreo ON " & _
                "Monitoreo.idMonitoreo = PromedioArea.idMonitoreo " & _
                "INNER JOIN EstudioAreaMonitoreo ON " & _
                "EstudioAreaMonitoreo.idMonitoreo = Monitoreo.idMonitoreo AND " & _
                "EstudioAreaMonitoreo.idEstudioArea  = PromedioArea.idEstudioArea " & _
                "WHERE Monitoreo.tipoMonitoreo = @tipoMonitoreo " & _
                "AND EstudioAreaMonitoreo.idEstudioArea = @idEstudioArea " & _
                "GROUP BY PromedioArea.idEstudioArea, Monitoreo.fechaMonitoreo, Monitoreo.idMonitoreo, " & _
                "EstudioAreaMonitoreo.idEstudioAreaMonitoreo, EstudioAreaMonitoreo.idEstudioArea " & _
                "ORDER BY Monitoreo.fechaMonitoreo DESC"


        ' TOP 5 with ORDER BY fechaMonitoreo DESC keeps the five newest rounds; an area with seven
        ' rounds returns rounds seven down to three. Within a round, threat scores of 70.00 and
        ' 90.00 average to 80.00 protection, and their residual values 30.00 and 10.00 average to
        ' 20.00, which equals 100 - 80.00. Decimal(5,2) holds up to 999.99, so 100.00 fits.
        ' fn_ProteccionMonitoreo is called twice with the same arguments except the last one, 'VP'
        ' or 'CP'; the first result, cast to Int, becomes idProteccionEmpresaMonitoreo and the
        ' second becomes colorNivel.
        Dim ds As New DsHistoricoMonitoreo
        Dim data As New DataSet

        ' A named parameter may appear several times in the SQL text; @idEmpresa and @idEstudio
        ' are each used four times and @idEstudioArea twice, yet each is bound once here.
        Dim parameters(3) As CmdParameter
        parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
        parameters(1) = New CmdParameter("@idEstudio", idEstudio)
        parameters(2) = New CmdParameter("@idEstudioArea", idEstudioArea)
        parameters(3) = New CmdParameter("@tipoMonitoreo", tipoMonitoreo)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' The result goes into TblHistoricoMonitoreo of the history dataset, not into
        ' TblEstudioArea.
        ds.TblHistoricoMonitoreo.Merge(data.Tables(0))

        Return ds

    End Function

    ''' <summary>
    ''' Runs on the IDataBase the caller passes in. DISTINCT collapses the one-row-per-office result
    ''' of the EstudioOficina join.
    ''' </summary>
    Public Function ConsultarAreasDeEstudioParaActualizarVAloresMonitoreoEnEStudioAreaMonitoreo(ByVal idEstudio As Integer, ByVal db As IDataBase) As DsEstudioArea Implements IDaoEstudioArea.ConsultarAreasDeEstudioParaActualizarVAloresMonitoreoEnEStudioAreaMonitoreo
        ' Selects exactly the columns that ActualizarDatosDePeYRrPorMonitoreoAndArea and
        ' InsertarDatosDePeYRrPorMonitoreoAndArea read from a row, except idMonitoreo, which is
        ' not selected, so a caller must set it on each row before passing it on. CONVERT to float
        ' makes both percentage columns arrive as floating-point numbers.
        Dim cmd As String = _
        "SELECT DISTINCT ea.idEstudioArea, ea.idProteccionEmpresaMonitoreo, " & _
        "(CONVERT(float,ea.proteccionExistenteMonitoreo)) as proteccionExistenteMonitoreo, " & _
        "(CONVERT(float,ea.riesgoResidualMonitoreo)) as riesgoResidualMonitoreo " & _
        "FROM EstudioArea ea, EstudioOficina eo, Estudio e " & _
        "WHERE ea.idEstudio = @idEstudio AND " & _
        "ea.idEstudioArea = eo.idEstudioArea AND " & _
        "eo.idMonitoreoActual = e.idMonitoreoActual"

        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' When no row exists for the pair (idEstudioArea, idMonitoreo), this updates nothing.
    ''' ConsultarAreaEnEstudioAreaMonitoreo tells whether the pair exists, and
    ''' InsertarDatosDePeYRrPorMonitoreoAndArea creates it. The same row that was passed in is
    ''' returned.
    ''' </summary>
    Public Function ActualizarDatosDePeYRrPorMonitoreoAndArea(ByVal datosArea As DsEstudioArea.TblEstudioAreaRow, ByVal db As IDataBase) As Object Implements IDaoEstudioArea.ActualizarDatosDePeYRrPorMonitoreoAndArea

        Dim cmd As String = _
        "UPDATE EstudioAreaMonitoreo " & _
        "SET idProteccionEmpresaMonitoreo = @idProteccionEmpresaMonitoreo, " & _
        "proteccionExistenteMonitoreo = @proteccionExistenteMonitoreo, " & _
        "riesgoResidualMonitoreo = @riesgoResidualMonitoreo, " & _
        "idMonitoreo = @idMonitoreo " & _
        "WHERE idEstudioArea = @idEstudioArea AND " & _
        "idMonitoreo = @idMonitoreo"

        ' idEstudioArea and idMonitoreo pick the target row; the other three columns of datosArea
        ' supply the new values.
        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idEstudioArea", datosArea.idEstudioArea)
        params(1) = New CmdParameter("@idProteccionEmpresaMonitoreo", datosArea.idProteccionEmpresaMonitoreo)
        params(2) = New CmdParameter("@proteccionExistenteMonitoreo", datosArea.proteccionExistenteMonitoreo)
        params(3) = New CmdParameter("@riesgoResidualMonitoreo", datosArea.riesgoResidualMonitoreo)
        params(4) = New CmdParameter("@idMonitoreo", datosArea.idMonitoreo)

        ' The row count is not checked, so an update that matched nothing and one that matched a
        ' row look the same to the caller.
        db.ExecuteCommand(cmd, CommandType.Text, params)
        Return datosArea
    End Function

    ''' <summary>
    ''' An empty TblEstudioArea here means there is no EstudioAreaMonitoreo row for the pair.
    ''' </summary>
    Public Function ConsultarAreaEnEstudioAreaMonitoreo(ByVal idEstudioArea As Integer, ByVal idMonitoreo As Integer, ByVal db As IDataBase) As DsEstudioArea Implements IDaoEstudioArea.ConsultarAreaEnEstudioAreaMonitoreo
        ' Only the two key columns are selected, so the returned rows serve just to count; every
        ' other typed column stays DBNull.
        Dim cmd As String = _
        "SELECT idEstudioArea, idMonitoreo " & _
        "FROM EstudioAreaMonitoreo " & _
        "WHERE  idEstudioArea = @idEstudioArea AND " & _
        "idMonitoreo = @idMonitoreo"
        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
        parameters(1) = New CmdParameter("@idMonitoreo", idMonitoreo)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' If several EstudioAreaMonitoreo rows share the pair, all of them come back, so a count
        ' above one is possible.
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Returns the new EstudioAreaMonitoreo identity, boxed as Object.
    ''' </summary>
    Public Function InsertarDatosDePeYRrPorMonitoreoAndArea(ByVal datosArea As DsEstudioArea.TblEstudioAreaRow, _
                                ByVal db As IDataBase) As Object Implements IDaoEstudioArea.InsertarDatosDePeYRrPorMonitoreoAndArea
        ' Uses the same INSERT-then-SCOPE_IDENTITY batch as InsertarEstudioArea. Unlike that
        ' method, the new id is not written back into datosArea.
        Dim cmd As String = _
            "INSERT INTO EstudioAreaMonitoreo (" & _
            "	idEstudioArea, idProteccionEmpresaMonitoreo," & _
            "	proteccionExistenteMonitoreo, riesgoResidualMonitoreo, idMonitoreo" & _
            ") VALUES(" & _
            "	@idEstudioArea, @idProteccionEmpresaMonitoreo," & _
            "	@proteccionExistenteMonitoreo, @riesgoResidualMonitoreo," & _
            "	@idMonitoreo" & _
            "); " & _
            "SELECT SCOPE_IDENTITY(); "

        Dim params(4) As CmdParameter
        params(0) = New CmdParameter("@idEstudioArea", datosArea.idEstudioArea)
        params(1) = New CmdParameter("@idProteccionEmpresaMonitoreo", datosArea.idProteccionEmpresaMonitoreo)
        params(2) = New CmdParameter("@proteccionExistenteMonitoreo", datosArea.proteccionExistenteMonitoreo)
        params(3) = New CmdParameter("@riesgoResidualMonitoreo", datosArea.riesgoResidualMonitoreo)
        params(4) = New CmdParameter("@idMonitoreo", datosArea.idMonitoreo)

        ' The Integer is boxed when returned through the Object result, so callers unbox it to use
        ' it as a number.
        Dim id As Integer = CInt(db.ExecuteScalar(cmd, CommandType.Text, params))

        Return id
    End Function

    ''' <summary>
    ''' Keeps only areas that have an office whose idMonitoreoActual equals the study's current one.
    ''' There is no DISTINCT, so an area with several such offices appears more than once.
    ''' </summary>
    Public Function ConsultarAreasDeMonitoreoActualPorEstudio(ByVal idEstudio As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarAreasDeMonitoreoActualPorEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' eo.idEstudio = e.idEstudio ties the current round to the study itself. For a study whose
        ' idMonitoreoActual is 4, an area whose offices sit in rounds 3 and 4 appears once,
        ' through its round-4 office, and an area with no office in round 4 does not appear.
        Dim cmd As String = _
            "SELECT a.idArea, a.nombreArea, " & _
            "a.tieneOficinas, ea.idEstudioArea, " & _
            "ea.idEstudio, (" & _
                "Convert(varchar, a.idArea)+ ' - '" & _
                "+a.nombreArea) as identificadorNombre " & _
            "FROM AreaOrganizacional a,EstudioArea ea, Estudio e, EstudioOficina eo " & _
            "WHERE ea.idEstudio = @idEstudio AND " & _
            "ea.idArea=a.idArea AND " & _
            "ea.idEstudioArea = eo.idEstudioArea AND " & _
            "eo.idEstudio = e.idEstudio AND " & _
            "e.idMonitoreoActual = eo.idMonitoreoActual " & _
            "ORDER BY a.idArea"

        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists the areas of the study's current monitoring round with the figures stored on
    ''' EstudioArea and their labels and colour. The LEFT OUTER JOIN chain keeps an area that has no
    ''' idProteccionEmpresaMonitoreo yet; its labels and colorNivel come back NULL. ISNULL turns
    ''' missing figures into 0, so an area never monitored shows porcentajePE 0 and porcentajeRR 0
    ''' instead of NULL. DISTINCT collapses the one-row-per-office result of the EstudioOficina
    ''' join.
    ''' </summary>
    Public Function ConsultarDatosDeAreasQuePertenecenAMonitoreoActualPorEstudio(ByVal idEstudio As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarDatosDeAreasQuePertenecenAMonitoreoActualPorEstudio
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' EstudioArea has to stay last in the comma list. The LEFT OUTER JOIN chain attaches only
        ' to the table just before it, and its first ON clause refers to ea; with ea elsewhere,
        ' SQL Server cannot bind that name.
        Dim cmd As String = _
            "SELECT DISTINCT a.idArea, a.nombreArea, " & _
            "a.tieneOficinas, ea.idEstudioArea, " & _
            "ea.idEstudio, (" & _
                "Convert(varchar, a.idArea)+ ' - '" & _
                "+a.nombreArea) as identificadorNombre, " & _
                "(Convert(Float, ISNULL(ea.proteccionExistenteMonitoreo,0))) as porcentajePE, " & _
            "dpe.texto as proteccionExistente, " & _
            "(Convert(Float, ISNULL(ea.riesgoResidualMonitoreo,0))) as porcentajeRR, " & _
            "drr.texto as riesgoResidual, n.colorNivel " & _
            "FROM AreaOrganizacional a, Estudio e, EstudioOficina eo, EstudioArea ea " & _
            "LEFT OUTER JOIN ProtExistenteRiesgoResidualEmpresa pe " & _
            "ON ea.idProteccionEmpresaMonitoreo = pe.idProteccionEmpresa " & _
            "LEFT OUTER JOIN DescripcionModificada dpe " & _
            "ON pe.idDescripcionPe = dpe.idDescripcion " & _
            "LEFT OUTER JOIN DescripcionModificada drr " & _
            "ON pe.idDescripcionRR = drr.idDescripcion " & _
            "LEFT OUTER JOIN ProtExistenteRiesgoResidual p " & _
            "ON pe.idProteccion = p.idProteccion " & _
            "LEFT OUTER JOIN NivelRiesgo n ON p.idNivel = n.idNivel " & _
            "WHERE ea.idEstudio = @idEstudio AND " & _
            "ea.idArea=a.idArea AND " & _
            "ea.idEstudioArea = eo.idEstudioArea AND " & _
            "eo.idEstudio = e.idEstudio AND " & _
            "e.idMonitoreoActual = eo.idMonitoreoActual " & _
            "ORDER BY a.idArea"

        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' porcentajePE, porcentajeRR, proteccionExistente and riesgoResidual are aliases that only
        ' fill the typed table if it has columns of those names; otherwise Merge adds them as
        ' extra columns.
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Returns the area's stored figures in the office dataset's TblEstudioOficina. Their column
    ''' names have to exist there to fill its typed columns.
    ''' </summary>
    Public Function ConsultarPromedioPEPorAreaSegunMonitoreoActual(ByVal idEstudioArea As Integer) As DsEstudioOficina Implements IDaoEstudioArea.ConsultarPromedioPEPorAreaSegunMonitoreoActual
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' These are the values stored on EstudioArea, not an average computed here, and no
        ' monitoring round filter applies. There is no ISNULL, so figures never saved come back
        ' NULL.
        Dim cmd As String = _
        "SELECT ao.idArea, ao.nombreArea, " & _
        "ao.tieneOficinas, CONVERT(Float,ea.proteccionExistenteMonitoreo) " & _
        "as proteccionExistenteMonitoreo, " & _
        "CONVERT(Float,ea.riesgoResidualMonitoreo) as riesgoResidualMonitoreo " & _
        "FROM AreaOrganizacional ao, EstudioArea ea " & _
        "WHERE ea.idEstudioArea = @idEstudioArea AND " & _
        "ea.idArea = ao.idArea"
        Dim ds As New DsEstudioOficina
        Dim data As New DataSet
        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' The rows land in TblEstudioOficina even though they describe an area, so the area's
        ' figures can be read through the office dataset.
        ds.TblEstudioOficina.Merge(data.Tables(0))
        Return ds

    End Function

    ''' <summary>
    ''' Changes only idUsuario and leaves the area and study links as they are.
    ''' </summary>
    Public Sub ActualizacionDeUsuarioPorIdEstudioArea(ByVal idEstudioArea As Integer, ByVal idUsuario As Integer) Implements IDaoEstudioArea.ActualizacionDeUsuarioPorIdEstudioArea

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim cmd As String = "UPDATE EstudioArea " & _
                            "SET idUsuario = @idUsuario " & _
                            "WHERE idEstudioArea = @idEstudioArea"

        ' An unknown idEstudioArea matches no row and changes nothing; no count is returned.
        Dim params(1) As CmdParameter

        params(0) = New CmdParameter("@idEstudioArea", idEstudioArea)
        params(1) = New CmdParameter("@idUsuario", idUsuario)

        db.ExecuteCommand(cmd, CommandType.Text, params)

    End Sub


    ''' <summary>
    ''' Lists the study's areas that have at least one selected threat, together with each area's
    ''' print selection. An area with three selected threats yields three joined rows, and DISTINCT
    ''' reduces them to one because every selected column belongs to the area.
    ''' </summary>
    Public Function ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Keeps only areas linked to at least one selected threat (seleccion = 1), and DISTINCT
        ' collapses the per-threat rows. ISNULL turns a seleccionImprimir that was never set into
        ' 0, meaning not selected.
        Dim cmd As String = _
            "SELECT distinct a.idArea, a.nombreArea, a.tieneOficinas, ea.idEstudioArea, " & _
                                  "ea.idEstudio, (Convert(varchar, a.idArea)+ ' - '+a.nombreArea)" & _
                                  " as identificadorNombre, " & _
                                  "ISNULL( ea.seleccionImprimir,0) AS seleccionado " & _
                           "  FROM AreaOrganizacional a,EstudioArea ea, EstudioAmenazaArea eaa, " & _
                                         "EstudioAmenaza eam" & _
                           " WHERE ea.idEstudio = @idEstudio " & _
                                                "AND ea.idArea=a.idArea " & _
                                                "AND ea.idEstudioArea = eaa.idEstudioArea " & _
                                                "AND eaa.idEstudioAmenaza= eam.idEstudioAmenaza " & _
                                                "AND  eam.seleccion= 1" & _
                           " ORDER BY a.idArea"


        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' The seleccionado alias carries seleccionImprimir, and
        ' ActualizarSeleccionImprimirPorIdEstudioArea writes that same column back from it.
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Stores the row's seleccionado value, which is the alias the area query above reads
    ''' seleccionImprimir into. Runs on the caller's IDataBase.
    ''' </summary>
    Public Sub ActualizarSeleccionImprimirPorIdEstudioArea(ByVal estudioArea As DsEstudioArea.TblEstudioAreaRow, ByVal db As IDataBase) Implements IDaoEstudioArea.ActualizarSeleccionImprimirPorIdEstudioArea
        Dim cmd As String = _
                  "UPDATE EstudioArea " & _
                  "SET seleccionImprimir = @seleccionImprimir " & _
                  "WHERE idEstudioArea = @idEstudioArea "

        Dim params(1) As CmdParameter
        params(0) = New CmdParameter("@idEstudioArea", estudioArea.idEstudioArea)
        ' The row's seleccionado value is sent as it stands, with no ISNULL step on the way back.
        params(1) = New CmdParameter("@seleccionImprimir", estudioArea.seleccionado)

        db.ExecuteCommand(cmd, CommandType.Text, params)

    End Sub

    ''' <summary>
    ''' Lists the areas of a study that have at least one selected threat, one row per area because
    ''' of DISTINCT, sorted by idArea. Unlike
    ''' ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante, it returns no seleccionado column
    ''' and requires the threat's idEstudio to match the area's.
    ''' </summary>
    Public Function ConsultarAreasPrEstudioSegunAmenazasSel(ByVal idEstudio As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarAreasPrEstudioSegunAmenazasSel
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Keeps areas with at least one selected threat. eam.idEstudio = ea.idEstudio also
        ' requires that threat to belong to the same study.
        Dim cmd As String = _
  "	SELECT DISTINCT a.idArea, a.nombreArea, " & _
         "a.tieneOficinas, ea.idEstudioArea, " & _
         "ea.idEstudio, (" & _
             "Convert(varchar, a.idArea)+ ' - '" & _
             "+a.nombreArea) as identificadorNombre " & _
        "FROM AreaOrganizacional a,EstudioArea ea, EstudioAmenazaArea eaa, " & _
        "EstudioAmenaza eam " & _
        "WHERE ea.idEstudio = @idEstudio AND " & _
        "ea.idArea=a.idArea AND " & _
              "ea.idEstudioArea = eaa.idEstudioArea AND " & _
              "eaa.idEstudioAmenaza = eam.idEstudioAmenaza AND " & _
              "eam.seleccion = 1 AND " & _
              "eam.idEstudio = ea.idEstudio " & _
        "ORDER BY a.idArea"


        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' An area whose selected threats all belong to another study does not appear.
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Lists the areas of a study whose selected threats include at least one with controls, one
    ''' row per area, sorted by idArea. Every area returned here is also returned by
    ''' ConsultarAreasPrEstudioSegunAmenazasSel for the same study, since this query only adds the
    ''' tieneControl condition.
    ''' </summary>
    Public Function ConsultarAreasPorEstudioConAmenazasQueTienenControles(idEstudio As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarAreasPorEstudioConAmenazasQueTienenControles
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Same as ConsultarAreasPrEstudioSegunAmenazasSel, but the threat must also have
        ' tieneControl = 1.
        Dim cmd As String = _
  "	SELECT DISTINCT a.idArea, a.nombreArea, " & _
         "a.tieneOficinas, ea.idEstudioArea, " & _
         "ea.idEstudio, (" & _
             "Convert(varchar, a.idArea)+ ' - '" & _
             "+a.nombreArea) as identificadorNombre " & _
        "FROM AreaOrganizacional a,EstudioArea ea, EstudioAmenazaArea eaa, " & _
        "EstudioAmenaza eam " & _
        "WHERE ea.idEstudio = @idEstudio AND " & _
        "ea.idArea=a.idArea AND " & _
              "ea.idEstudioArea = eaa.idEstudioArea AND " & _
              "eaa.idEstudioAmenaza = eam.idEstudioAmenaza AND " & _
              "eam.tieneControl = 1 AND " & _
              "eam.seleccion = 1 AND " & _
              "eam.idEstudio = ea.idEstudio " & _
        "ORDER BY a.idArea"


        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudio", idEstudio)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Averages the audit protection of one area, giving at most one row for the same reason as
    ''' ObtenerPEdeEstudioArea. An area with no EstudioAmenazaArea rows gives an empty table, and
    ''' AVG skips NULL audit values.
    ''' </summary>
    Public Function ObtenerPEdeEstudioAreaParaAuditoria(idEstudioArea As Integer) As DsEstudioArea Implements IDaoEstudioArea.ObtenerPEdeEstudioAreaParaAuditoria
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' This is the same average as ObtenerPEdeEstudioArea but over
        ' proteccionExistenteAuditoria. It is aliased as proteccionExistenteMonitoreo so it lands
        ' in the existing TblEstudioArea column that GuardarPEyRRDeAuditoriaCumplControlParaArea
        ' reads.
        Dim cmd As String = _
            "SELECT ea.idEstudioArea, a.idArea,a.nombreArea, " & _
        "ROUND(AVG(CONVERT (float,eaa.proteccionExistenteAuditoria)),2) as proteccionExistenteMonitoreo " & _
        "FROM   EstudioAmenazaArea eaa,EstudioArea ea, AreaOrganizacional a " & _
        "WHERE(eaa.idEstudioArea = @idEstudioArea) AND  " & _
            "eaa.idEstudioArea  = ea.idEstudioArea AND " & _
            "ea.idArea= a.idArea " & _
        "GROUP BY ea.idEstudioArea, a.idArea,a.nombreArea"

        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idEstudioArea", idEstudioArea)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' Only proteccionExistenteMonitoreo is filled, so riesgoResidualMonitoreo and
        ' idProteccionEmpresaMonitoreo need values before the row is saved.
        ds.TblEstudioArea.Merge(data.Tables(0))

        Return ds
    End Function

    ''' <summary>
    ''' Writes an area's audit figures onto EstudioArea from the first row of the dataset, the audit
    ''' counterpart of GuardarPEyRRDeMonitoreoDeArea. It runs on its own IDataBase.
    ''' </summary>
    Public Sub GuardarPEyRRDeAuditoriaCumplControlParaArea(ByVal estudioArea As DsEstudioArea) Implements IDaoEstudioArea.GuardarPEyRRDeAuditoriaCumplControlParaArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim cmd As String = _
                "UPDATE EstudioArea " & _
                "SET proteccionExistenteAuditoria = @proteccionExistenteAuditoria, " & _
                "riesgoResidualAuditoria = @riesgoResidualAuditoria, " & _
                "idProteccionEmpresaAuditoria = @idProteccionEmpresaAuditoria " & _
                "WHERE idEstudioArea = @idEstudioArea"

        ' The audit columns are filled from the Monitoreo-named columns of the row, which is where
        ' the audit queries in this class put their values. Only the first row is written. An
        ' empty TblEstudioArea raises an index error before any SQL runs.
        Dim params(3) As CmdParameter
        params(0) = New CmdParameter("@proteccionExistenteAuditoria", estudioArea.TblEstudioArea(0).proteccionExistenteMonitoreo)
        params(1) = New CmdParameter("@riesgoResidualAuditoria", estudioArea.TblEstudioArea(0).riesgoResidualMonitoreo)
        params(2) = New CmdParameter("@idProteccionEmpresaAuditoria", estudioArea.TblEstudioArea(0).idProteccionEmpresaMonitoreo)
        params(3) = New CmdParameter("@idEstudioArea", estudioArea.TblEstudioArea(0).idEstudioArea)

        ' An unknown idEstudioArea matches no row and changes nothing.
        db.ExecuteCommand(cmd, CommandType.Text, params)
    End Sub

    ''' <summary>
    ''' Lists, per area in an audit plan, the stored audit figures and two labels built from the
    ''' protection value and a description. With valorProteccion 3 and texto Alta, the label reads
    ''' 3-Alta. CONVERT to varchar without a length uses 30 characters in SQL Server, so longer
    ''' description texts are shortened to 30.
    ''' </summary>
    Public Function ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria As Integer) As DsEstudioArea Implements IDaoEstudioArea.ConsultarPorcentajeCumplimientoControlesPorAreas
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Audit figures are returned under the monitoring column names, so the same TblEstudioArea
        ' columns serve both kinds of round. The inner joins drop areas without
        ' idProteccionEmpresaAuditoria. Without DISTINCT, an area appears once for each of its
        ' EstudioOficinaAuditoria rows in the plan.
        Dim cmd As String = _
          "SELECT ao.idArea, ea.idEstudioArea, ao.nombreArea, " & _
          "CONVERT(Float, ea.proteccionExistenteAuditoria) as proteccionExistenteMonitoreo, " & _
          "CONVERT(Float, ea.riesgoResidualAuditoria) as riesgoResidualMonitoreo, " & _
          "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dp.texto)) as proteccionExistente, " & _
          "(CONVERT(Varchar, p.valorProteccion) + '-' + CONVERT(varchar,dr.texto)) as riesgoResidual " & _
        "FROM AreaOrganizacional ao, EstudioArea ea, ProtExistenteRiesgoResidualEmpresa pe, ProtExistenteRiesgoResidual p, " & _
        "DescripcionModificada dr, DescripcionModificada dp, EstudioOficinaAuditoria eoa " & _
        "WHERE eoa.idPlanAuditoria = @idPlanAuditoria AND " & _
              "eoa.idEstudioArea = ea.idEstudioArea AND " & _
              "ea.idProteccionEmpresaAuditoria = pe.idProteccionEmpresa AND " & _
              "pe.idProteccion = p.idProteccion AND " & _
              "pe.idDescripcionRR = dr.idDescripcion AND " & _
              "pe.idDescripcionPE = dp.idDescripcion AND " & _
              "ea.idArea = ao.idArea " & _
        "ORDER BY ao.idArea"

        Dim ds As New DsEstudioArea
        Dim data As New DataSet

        Dim parameters(0) As CmdParameter
        parameters(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' The proteccionExistente and riesgoResidual aliases hold the combined labels, while the
        ' two Monitoreo-named columns hold the audit numbers.
        ds.TblEstudioArea.Merge(data.Tables(0))
        Return ds

    End Function

    ''' <summary>
    ''' Findings are reached only through the plan's EstudioAmenazaOficinaAuditoria rows for this
    ''' area. An area with none gives an empty table.
    ''' </summary>
    Public Function ConsultarHallazgosCumplControlesPorArea(ByVal idEstudioArea As Integer, ByVal idPlanAuditoria As Integer) As DsHallazgoCumplimientoControl Implements IDaoEstudioArea.ConsultarHallazgosCumplControlesPorArea
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Each finding is tied to a threat audit row, which is tied to an office audit row of the
        ' given area and plan; a finding whose threat audit row belongs to another plan or area is
        ' not returned.
        Dim cmd As String = _
        "SELECT h.idHallazgoCumplimientoControl, h.descripcionHallazgo " & _
        "FROM HallazgoCumplimientoControl h, EstudioOficinaAuditoria eoa, " & _
        "EstudioAmenazaOficinaAuditoria eao " & _
        "WHERE eoa.idEstudioArea = @idEstudioArea AND " & _
        "eoa.idPlanAuditoria = @idPlanAuditoria AND " & _
        "eao.idEstudioOficinaAuditoria = eoa.idEstudioOficinaAuditoria AND " & _
        "h.idEstudioAmenazaAuditoria = eao.idEstudioAmenazaAuditoria"

        Dim ds As New DsHallazgoCumplimientoControl
        Dim data As New DataSet

        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idPlanAuditoria", idPlanAuditoria)
        parameters(1) = New CmdParameter("@idEstudioArea", idEstudioArea)

        db.ExecuteQuery(data, cmd, CommandType.Text, parameters)
        ' Only the finding id and its description are selected, and they fill
        ' TblHallazgoCumplimientoControl by column name.
        ds.TblHallazgoCumplimientoControl.Merge(data.Tables(0))

        Return ds


    End Function

End Class
End Namespace
