' Reads protection and residual-risk data from a SQL Server database through IDataBase. Lookups
' fill the typed DsProteccionRiesgo, and study reports return a plain DataSet. Each method builds
' a fixed SQL text, passes its inputs as named CmdParameter values and lets ExecuteQuery fill a
' new DataSet. The methods that return DsProteccionRiesgo, and ConsultarIdentificadorDeProteccion,
' then merge the first result table into TblProtExistenteRiesgoResidual, so the SQL aliases decide
' which typed columns receive data. Most methods take their IDataBase from LocalizadorAccesoDatos
' on every call, two use the one the caller passes, and the class keeps no state between calls.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Has no fields, so one instance can serve any number of calls, and each call's results live
    ''' only in the dataset it returns.
    ''' </summary>
    Public Class DaoProteccionExistenteRiesgoResidual
           Implements IDaoProteccionExistenteRiesgoResidual

        ''' <summary>
        ''' Returns every percentage band whose bounds contain porcentajePE. It runs on the caller's
        ''' db instead of asking the locator, so it uses whatever database instance the caller
        ''' already holds.
        ''' </summary>
        Public Function ConsultarDatosPorPorcentajePE(ByVal porcentajePE As Double, ByVal db As IDataBase) As DsProteccionRiesgo Implements IDaoProteccionExistenteRiesgoResidual.ConsultarDatosPorPorcentajePE
            ' Both comparisons are inclusive. With stored bands 0–20 and 20–40, a value of 20
            ' satisfies both and two rows come back, while a value below every lower bound gives
            ' an empty table. SELECT * returns whatever columns porcentajePE has.
            Dim sql As String = "SELECT * FROM porcentajePE WHERE limiteInferior <= @porcentajePE AND @porcentajePE <= limiteSuperior"
            Dim ds As New DsProteccionRiesgo
            Dim dsConsulta As New DataSet
            ' The text uses @porcentajePE twice. One entry is enough because the placeholder is
            ' referenced by name.
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@porcentajePE", porcentajePE)}

            ' ExecuteQuery fills dsConsulta. The next line reads Tables(0), so it relies on the
            ' query having produced at least one table.
            db.ExecuteQuery(dsConsulta, sql, CommandType.Text, cmdParameters)
            ' DataTable.Merge copies the rows into the typed table and matches columns by name. A
            ' result column that has no typed counterpart is added to the table, because Merge
            ' defaults to MissingSchemaAction.Add. A query with zero rows leaves the typed table
            ' empty.
            ds.TblProtExistenteRiesgoResidual.Merge(dsConsulta.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Lists every protection level configured for one company, with both meanings and the
        ''' colour of its risk level. The IDataBase comes from the locator, not from the caller.
        ''' </summary>
        Public Function ConsultarDatosDeProteccionExistenteAndRiesgoResidual(ByVal idEmpresa As Integer) As DsProteccionRiesgo Implements IDaoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccionExistenteAndRiesgoResidual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The company row pee leads to the catalog row pe by idProteccion, and pe leads to the
            ' level nr by idNivel. DescripcionModificada appears twice: dm1 resolves the
            ' existing-protection text and dm2 the residual-risk text, and both are tied to the
            ' same idEmpresa so texts of other companies never mix in. The comma joins behave as
            ' inner joins, so a company row missing either text or its level drops out. There is
            ' no ORDER BY.
            Dim sql As String = "SELECT nr.idNivel, pe.idProteccion, " & _
                    "pee.idProteccionEmpresa, pe.valorProteccion, " & _
                    "nr.colorNivel as colorNivelPE, dm1.texto as significadoProteccionExistente, " & _
                    "dm2.texto as significadoRiesgoResidual FROM NivelRiesgo nr, " & _
                    "DescripcionModificada dm1, ProtExistenteRiesgoResidualEmpresa pee, " & _
                    "ProtExistenteRiesgoResidual pe, DescripcionModificada dm2 WHERE " & _
                    "pee.idEmpresa = @idEmpresa AND " & _
                    "pee.idDescripcionPE = dm1.idDescripcion AND " & _
                    "pee.idDescripcionRR = dm2.idDescripcion AND " & _
                    "pee.idEmpresa = dm1.idEmpresa AND " & _
                    "pee.idEmpresa = dm2.idEmpresa AND " & _
                    "pee.idProteccion = pe.idProteccion AND " & _
                    "pe.idNivel = nr.idNivel"

            ' A fresh typed dataset per call, so rows from earlier calls never carry over.
            Dim ds As New DsProteccionRiesgo
            Dim dsConsulta As New DataSet
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEmpresa", idEmpresa)}

            db.ExecuteQuery(dsConsulta, sql, CommandType.Text, cmdParameters)
            ' The aliases colorNivelPE, significadoProteccionExistente and
            ' significadoRiesgoResidual are the names Merge uses to place these values in
            ' TblProtExistenteRiesgoResidual.
            ds.TblProtExistenteRiesgoResidual.Merge(dsConsulta.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Returns the joined protection row for one company, one level id and one protection id,
        ''' with both meanings. Like ConsultarDatosPorPorcentajePE, it runs on the caller's db.
        ''' </summary>
        Public Function ConsultarSignificadoPEAndRR(ByVal idNivel As Integer, ByVal idProteccion As Integer, ByVal idEmpresa As Integer, ByVal db As IDataBase) As DsProteccionRiesgo Implements IDaoProteccionExistenteRiesgoResidual.ConsultarSignificadoPEAndRR
            ' Uses the same tables and description joins as
            ' ConsultarDatosDeProteccionExistenteAndRiesgoResidual, with three parameters
            ' narrowing the company, the level and the protection row.
            Dim sql As String = "SELECT nr.idNivel, pe.idProteccion, pee.idProteccionEmpresa, pe.valorProteccion, " & _
                                       "nr.colorNivel as colorNivelPE, dm1.texto as significadoProteccionExistente, " & _
                                       "dm2.texto as significadoRiesgoResidual " & _
                                       "FROM NivelRiesgo nr, DescripcionModificada dm1, ProtExistenteRiesgoResidualEmpresa pee, " & _
                                       "ProtExistenteRiesgoResidual pe, DescripcionModificada dm2 WHERE " & _
                                       "pee.idEmpresa = @idEmpresa AND " & _
                                       "nr.idNivel = @idNivel AND " & _
                                       "pe.idProteccion = @idProteccion AND " & _
                                       "pee.idDescripcionPE = dm1.idDescripcion AND " & _
                                       "pee.idDescripcionRR = dm2.idDescripcion AND " & _
                                       "pee.idEmpresa = dm1.idEmpresa AND " & _
                                       "pee.idEmpresa = dm2.idEmpresa AND " & _
                                       "pee.idProteccion = pe.idProteccion "

            Dim ds As New DsProteccionRiesgo
            Dim dsConsulta As New DataSet
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idNivel", idNivel), _
                                                 New CmdParameter("@idProteccion", idProteccion), _
                                                 New CmdParameter("@idEmpresa", idEmpresa)}
            ' The three parameters fill @idEmpresa, @idNivel and @idProteccion in the text, each
            ' matched by name.
            db.ExecuteQuery(dsConsulta, sql, CommandType.Text, cmdParameters)
            ds.TblProtExistenteRiesgoResidual.Merge(dsConsulta.Tables(0))
            Return ds
        End Function

        ''' <summary>
        ''' Finds the company's protection row whose percentage band contains the given value, and
        ''' returns the band's ids and bounds with it.
        ''' </summary>
        Public Function ConsultarIdProteccionEmpresaPorPorcentajePE(ByVal proteccionExistente As Decimal, ByVal idEmpresa As Integer) As DsProteccionRiesgo Implements IDaoProteccionExistenteRiesgoResidual.ConsultarIdProteccionEmpresaPorPorcentajePE
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The band por leads to the catalog row peYrr and then to the company row pe, all
            ' through idProteccion, with pe filtered by idEmpresa. The parentheses after WHERE
            ' only group the first comparison. For example, a value of 35.5 that falls in a band
            ' 30–40 linked to protection 3 yields the company's rows for protection 3. If two
            ' bands share the endpoint the value sits on, rows for both come back.
            Dim sql As String = "SELECT por.idPorcentaje, por.idNivel, por.idProteccion, por.limiteInferior, por.limiteSuperior, peYrr.valorProteccion, " & _
                                "pe.idProteccionEmpresa, pe.idEmpresa " & _
                                "FROM porcentajePE por, ProtExistenteRiesgoResidual peYrr, " & _
                                " ProtExistenteRiesgoResidualEmpresa pe " & _
                                "WHERE(por.limiteInferior <= @porcentajePE) AND @porcentajePE <= por.limiteSuperior  " & _
                                "AND por.idProteccion = peYrr.idProteccion AND peYrr.idProteccion= pe.idProteccion AND " & _
                                "pe.idEmpresa = @idEmpresa"

            Dim ds As New DsProteccionRiesgo
            Dim dsConsulta As New DataSet
            ' The Decimal argument is bound under the name @porcentajePE, which is the placeholder
            ' the text uses, even though the Visual Basic parameter is called proteccionExistente.
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@porcentajePE", proteccionExistente), New CmdParameter("@idEmpresa", idEmpresa)}

            db.ExecuteQuery(dsConsulta, sql, CommandType.Text, cmdParameters)
            ds.TblProtExistenteRiesgoResidual.Merge(dsConsulta.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Returns the idProteccionEmpresa of a company row whose catalog entry has the given
        ''' numeric valorProteccion. The lookup goes by value, not by protection id.
        ''' </summary>
        Public Function ConsultarIdentificadorDeProteccion(ByVal idEmpresa As Integer, ByVal valorProteccion As Integer) As Integer Implements IDaoProteccionExistenteRiesgoResidual.ConsultarIdentificadorDeProteccion
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' peemp.* brings all company-row columns, including idProteccionEmpresa, which the
            ' last line of the method reads. Both DescripcionModificada joins must match, so a row
            ' without either text is not found.
            Dim sql As String = "SELECT peemp.*, drr.texto as significadoProteccionExistente, dpe.texto as significadoRiesgoResidual FROM " & _
                                "ProtExistenteRiesgoResidualEmpresa peemp, ProtExistenteRiesgoResidual pe, DescripcionModificada dpe, " & _
                                "DescripcionModificada drr WHERE peemp.idEmpresa = @idEmpresa AND pe.valorProteccion = @valorProteccion AND " & _
                                "peemp.idProteccion = pe.idProteccion AND peemp.idDescripcionRR = drr.idDescripcion AND " & _
                                "peemp.idDescripcionPE = dpe.idDescripcion"

            Dim ds As New DsProteccionRiesgo
            Dim dsConsulta As New DataSet
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@valorProteccion", valorProteccion)}

            db.ExecuteQuery(dsConsulta, sql, CommandType.Text, cmdParameters)
            ds.TblProtExistenteRiesgoResidual.Merge(dsConsulta.Tables(0))

            ' Only the first merged row is read. There is no ORDER BY, so if several rows match,
            ' the database decides which one is first. An empty result makes this index raise an
            ' exception instead of returning a default.
            Return ds.TblProtExistenteRiesgoResidual(0).idProteccionEmpresa
        End Function

        ''' <summary>
        ''' Uses the same lookup as ConsultarIdentificadorDeProteccion, but returns the whole typed
        ''' dataset together with ready-made display strings.
        ''' </summary>
        Public Function ConsultarDatosDeProteccion(ByVal idEmpresa As Integer, ByVal valorProteccion As Integer) As DsProteccionRiesgo Implements IDaoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Each display string joins the number and the text. A valorProteccion of 2 with the
            ' text "Media" becomes "2 - Media". Under SQL Server's default null handling, a NULL
            ' texto turns the whole concatenated column NULL.
            Dim sql As String = "SELECT peemp.*, (CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) as descripcionRR, " & _
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) as descripcionPE FROM " & _
                                "ProtExistenteRiesgoResidualEmpresa peemp, ProtExistenteRiesgoResidual pe, DescripcionModificada dpe, " & _
                                "DescripcionModificada drr WHERE peemp.idEmpresa = @idEmpresa AND pe.valorProteccion = @valorProteccion AND " & _
                                "peemp.idProteccion = pe.idProteccion AND peemp.idDescripcionRR = drr.idDescripcion AND " & _
                                "peemp.idDescripcionPE = dpe.idDescripcion"

            Dim ds As New DsProteccionRiesgo
            Dim dsConsulta As New DataSet
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEmpresa", idEmpresa), New CmdParameter("@valorProteccion", valorProteccion)}

            db.ExecuteQuery(dsConsulta, sql, CommandType.Text, cmdParameters)
            ' descripcionRR and descripcionPE reach the typed table by name, the same way the
            ' other merged columns do.
            ds.TblProtExistenteRiesgoResidual.Merge(dsConsulta.Tables(0))

            Return ds
        End Function

        ''' <summary>
        ''' Report for one study: selected risk categories, their threats, scenarios and selected
        ''' controls, each with inherent risk, risk after controls, protection and residual-risk
        ''' texts. Rows are ordered by category, threat and control.
        ''' </summary>
        Public Function ReporteProteccionExistenteCatetoriaRiesgoAmenaza(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual.ReporteProteccionExistenteCatetoriaRiesgoAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' RiesgoInherente is joined twice: ri through ea.idRiesgoInherente and ri1 through
            ' ea.idRiesgoDDControles, each with its company text through rie/rie1 and
            ' ea.idEmpresa. The protection comes from eae.idProteccionEmpresa. eac must share
            ' eae's idEstudioEscenario, so controls line up with their scenario.
            ' proteccionExistente and riesgoResidual both read pe.valorProteccion, and only the
            ' texts differ. DISTINCT collapses identical rows produced by the many joins. The
            ' vbTab is only whitespace.
            Dim sql As String = "SELECT DISTINCT cr.idCategoriaRiesgo, cr.descripcionCategoria" & _
            ", a.idAmenaza, a.descripcionAmenaza" & _
            ", e.idEscenario, e.descripcionEscenario" & _
            ", ri.valorRiesgoInherente As riesgoInherente, dri.texto AS significadoRiesgoInherente" & _
            ", ri1.valorRiesgoInherente AS riesgoDControles, ddc.texto AS significadoRiesgoDControles" & _
            "," & vbTab & " pe.valorProteccion AS proteccionExistente, dpe.texto as significadoPE" & _
            ", pe.valorProteccion AS riesgoResidual, drr.texto as significadoRR" & _
            ", c.idControl, c.descripcionControl" & _
            ", dtc.texto AS TipoControl, dec.texto AS EfectividadControl, dcc.texto as ClaseControl" & _
            " FROM EstudioCategoria ec, RiesgoAmenazaEstudio rae, RiesgoAmenaza ra, EstudioAmenaza ea, CategoriaRiesgo cr" & _
            ", Amenaza a, RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dri" & _
            ", RiesgoInherente ri1, RiesgoInherenteEmpresa rie1, DescripcionModificada ddc" & _
            ", ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee" & _
            ", DescripcionModificada dpe,  DescripcionModificada drr" & _
            ", EstudioAmenazaControl eac, AmenazaControl ac, Control c, TipoControl tc" & _
            ", EfectividadControl efc, ClaseControl cc, DescripcionModificada dtc, DescripcionModificada dec, DescripcionModificada dcc" & _
            ", EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e" & _
            " WHERE ec.idEstudio = @idEstudio AND ec.seleccionCategoria = 1" & _
            " AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
            " AND ec.idEstudioCategoria = rae.idEstudioCategoria" & _
            " AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza" & _
            " AND ra.idAmenaza = ea.idAmenaza" & _
            " AND ea.idAmenaza = a.idAmenaza" & _
            " AND ea.idEstudio = ec.idEstudio" & _
            " AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idDescripcion = dri.idDescripcion" & _
            " AND ea.idEmpresa = rie.idEmpresa" & _
            " AND ea.idRiesgoDDControles = ri1.idRiesgo AND ri1.idRiesgo = rie1.idRiesgo AND rie1.idDescripcion = ddc.idDescripcion" & _
            " AND ea.idEmpresa = rie1.idEmpresa" & _
            " AND pee.idProteccion = pe.idProteccion" & _
            " AND pee.idEmpresa = ea.idEmpresa" & _
            " AND pee.idDescripcionPE = dpe.idDescripcion AND pee.idDescripcionRR = drr.idDescripcion" & _
            " AND ea.idEstudioAmenaza = eac.idEstudioAmenaza" & _
            " AND eac.seleccion = 1 AND ea.TieneControl = 1" & _
            " AND eac.idAmenazaControl = ac.idAmenazaControl AND ac.idAmenaza = a.idAmenaza AND ac.idControl = c.idControl" & _
            " AND c.idTipo = tc.idTipo AND tc.idDescripcion = dtc.idDescripcion" & _
            " AND c.idClase = cc.idClase AND cc.idDescripcion = dcc.idDescripcion" & _
            " AND c.idEfectividadControl = efc.idEfectividadControl AND efc.idDescripcion = dec.idDescripcion" & _
            " AND ea.idEstudioAmenaza = eae.idEstudioAmenaza AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
            " AND ee.idEstudio = ea.idEstudio" & _
            " AND e.idEscenario = ee.idEscenario" & _
            " AND eac.idEstudioEscenario = eae.idEstudioEscenario" & _
            " AND eae.idProteccionEmpresa = pee.idProteccionEmpresa" & _
            " ORDER BY cr.idCategoriaRiesgo, a.idAmenaza, c.idControl "
            ' A plain DataSet with no typed merge, so the columns keep exactly the aliases written
            ' in the SQL, and callers read them by those names.
            Dim dsResultado As DataSet = New DataSet
            ' @idEstudio is the only parameter. Company filtering follows from ea.idEmpresa inside
            ' the joins.
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}

            ' ExecuteQuery fills dsResultado directly, and the method returns it as filled,
            ' whether or not it has rows.
            db.ExecuteQuery(dsResultado, sql, CommandType.Text, cmdParameters)

            Return dsResultado
        End Function
        ''' <summary>
        ''' Same report columns as ReporteProteccionExistenteCatetoriaRiesgoAmenaza, but grouped by
        ''' organisational area instead of risk category. Rows are ordered by area, scenario, threat
        ''' and control.
        ''' </summary>
        Public Function ReporteProteccionExistentePorAreaOrganizacionalYAmenaza(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual.ReporteProteccionExistentePorAreaOrganizacionalYAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' The query starts from EstudioArea and reaches each threat through
            ' EstudioAmenazaArea. It has no category selection filter, and it has no DISTINCT, so
            ' identical combinations produced by the joins stay as separate rows. The control
            ' filters (eac.seleccion = 1, ea.TieneControl = 1) and the eac-to-scenario link match
            ' the category report.
            Dim sql As String = "SELECT ao.idArea, ao.nombreArea, e.idEscenario, e.descripcionEscenario" & _
            ", a.idAmenaza, a.descripcionAmenaza" & _
            ", ri.valorRiesgoInherente As riesgoInherente, dri.texto AS significadoRiesgoInherente" & _
            ", ri1.valorRiesgoInherente AS riesgoDControles, ddc.texto AS significadoRiesgoDControles" & _
            "," & vbTab & "pe.valorProteccion AS proteccionExistente, dpe.texto as significadoPE" & _
            ", pe.valorProteccion AS riesgoResidual, drr.texto as significadoRR" & _
            ", c.idControl, c.descripcionControl" & _
            ", dtc.texto AS TipoControl, dec.texto AS EfectividadControl, dcc.texto as ClaseControl" & _
            " FROM EstudioArea eao, AreaOrganizacional ao, EstudioAmenazaArea eaa, EstudioAmenaza ea, Amenaza a" & _
            ", RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dri" & _
            ", RiesgoInherente ri1, RiesgoInherenteEmpresa rie1, DescripcionModificada ddc" & _
            ", ProtExistenteRiesgoResidual pe, ProtExistenteRiesgoResidualEmpresa pee" & _
            ", DescripcionModificada dpe,  DescripcionModificada drr" & _
            ", EstudioAmenazaControl eac, AmenazaControl ac, Control c, TipoControl tc" & _
            ", EfectividadControl efc, ClaseControl cc, DescripcionModificada dtc, DescripcionModificada dec, DescripcionModificada dcc" & _
            ", EstudioAmenazaEscenario eae, EstudioEscenario ee, Escenario e" & _
            " WHERE eao.idEstudio = @idEstudio" & _
            " AND eao.idArea = ao.idArea" & _
            " AND eao.idEstudioArea = eaa.idEstudioArea" & _
            " AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza" & _
            " AND ea.idAmenaza = a.idAmenaza" & _
            " AND ea.idEstudio = eao.idEstudio" & _
            " AND ea.idRiesgoInherente = ri.idRiesgo AND ri.idRiesgo = rie.idRiesgo AND rie.idDescripcion = dri.idDescripcion" & _
            " AND ea.idEmpresa = rie.idEmpresa" & _
            " AND ea.idRiesgoDDControles = ri1.idRiesgo AND ri1.idRiesgo = rie1.idRiesgo AND rie1.idDescripcion = ddc.idDescripcion" & _
            " AND ea.idEmpresa = rie1.idEmpresa" & _
            " AND eae.idProteccionEmpresa = pee.idProteccionEmpresa" & _
            " AND pee.idProteccion = pe.idProteccion" & _
            " AND pee.idEmpresa = ea.idEmpresa" & _
            " AND pee.idDescripcionPE = dpe.idDescripcion AND pee.idDescripcionRR = drr.idDescripcion" & _
            " AND ea.idEstudioAmenaza = eac.idEstudioAmenaza" & _
            " AND eac.seleccion = 1 AND ea.TieneControl = 1" & _
            " AND eac.idAmenazaControl = ac.idAmenazaControl AND ac.idAmenaza = a.idAmenaza AND ac.idControl = c.idControl" & _
            " AND c.idTipo = tc.idTipo AND tc.idDescripcion = dtc.idDescripcion" & _
            " AND c.idClase = cc.idClase AND cc.idDescripcion = dcc.idDescripcion" & _
            " AND c.idEfectividadControl = efc.idEfectividadControl AND efc.idDescripcion = dec.idDescripcion" & _
            " AND ea.idEstudioAmenaza = eae.idEstudioAmenaza AND ee.idEstudioEscenario = eae.idEstudioEscenario" & _
            " AND ee.idEstudio = ea.idEstudio" & _
            " AND e.idEscenario = ee.idEscenario" & _
            " AND ee.idEstudioEscenario = eac.idEstudioEscenario" & _
            " ORDER BY ao.idArea, e.idEscenario, a.idAmenaza, c.idControl  "
            ' As in the category report, the result goes back as an untyped DataSet named by the
            ' SQL aliases.
            Dim dsResultado As DataSet = New DataSet
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}

            db.ExecuteQuery(dsResultado, sql, CommandType.Text, cmdParameters)

            Return dsResultado
        End Function
        ''' <summary>
        ''' Report of selected threats with controls, per scenario of the study. Rows whose catalog
        ''' valorProteccion equals 1 are left out. Each row carries one control with its class, type
        ''' and effectiveness texts.
        ''' </summary>
        Public Function AmenazaConDebilidadControl(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual.AmenazaConDebilidadControl
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' dbo.fn_RiesgoResidual runs twice per row with the same value, threat and study,
            ' differing only in the last code, 'VR' or 'DR'. The two results are
            ' valorProteccionResidual and riesgoResidual. Controls come through
            ' EstudioEscenarioAmenazaControl keyed by idEstudioAmenazaEscenario. dm3 is never
            ' selected but still has to match. A row with valorProteccion 1 is dropped and a row
            ' with 2 is kept.
            Dim sql As String = "SELECT e.idEscenario, e.descripcionEscenario" _
                                & ", a.idAmenaza, a.descripcionAmenaza, a.detalleAmenaza" _
                                & ", ri.valorRiesgoInherente AS riesgoInherente,dm1.texto AS significadoRiesgo" _
                                & ", perr.valorProteccion AS valorProteccion, dm2.texto AS proteccionExistente" _
                                & ", dbo.fn_RiesgoResidual(perr.valorProteccion, a.idAmenaza, @idEstudio, 'VR')" _
                                & " AS valorProteccionResidual, dbo.fn_RiesgoResidual(perr.valorProteccion, a.idAmenaza, @idEstudio, 'DR') AS riesgoResidual" _
                                & ", eae.promedioClaseControl, eae.criterio1, eae.criterio2, eae.criterio3, eae.criterio4" _
                                & ", c.idControl,c.descripcionControl, c.detalleControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo,dm4.texto AS TextoEfectividad" _
                                & " FROM  EstudioEscenario ee, Escenario e" _
                                & ", EstudioAmenazaEscenario eae, EstudioAmenaza ea" _
                                & ", Amenaza a, RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm1" _
                                & ", ProtExistenteRiesgoResidualEmpresa perre,ProtExistenteRiesgoResidual perr, DescripcionModificada dm2" _
                                & ", DescripcionModificada dm3" _
                                & ", EstudioEscenarioAmenazaControl eeac,Control c,ClaseControl cc, DescripcionModificada dcc" _
                                & ",TipoControl tc,DescripcionModificada dtc" _
                                & ", EfectividadControl ec, DescripcionModificada dm4" _
                                & " WHERE ee.idEstudio = @idEstudio" _
                                & " AND ee.idEscenario = e.idEscenario" _
                                & " AND ee.idEstudioEscenario  = eae.idEstudioEscenario" _
                                & " AND eae.tieneControl = 1" _
                                & " AND eae.idEstudioAmenaza  = ea.idEstudioAmenaza" _
                                & " AND ea.idAmenaza = a.idAmenaza" _
                                & " AND ea.seleccion = 1" _
                                & " AND ea.tieneControl = 1" _
                                & " AND ea.idRiesgoInherente = ri.idRiesgo" _
                                & " AND ri.idRiesgo = rie.idRiesgo" _
                                & " AND rie.idEmpresa = ea.idEmpresa" _
                                & " AND rie.idDescripcion = dm1.idDescripcion" _
                                & " AND eae.idProteccionEmpresa = perre.idProteccionEmpresa" _
                                & " AND perre.idProteccion = perr.idProteccion" _
                                & " AND perre.idDescripcionPE = dm2.idDescripcion" _
                                & " AND perre.idDescripcionRR = dm3.idDescripcion" _
                                & " AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario" _
                                & " AND c.idControl = eeac.idControl AND cc.idClase = c.idClase AND dcc.idDescripcion = cc.idDescripcion" _
                                & " AND tc.idTipo = c.idTipo AND dtc.idDescripcion = tc.idDescripcion" _
                                & " AND c.idEfectividadControl= ec.idEfectividadControl" _
                                & " AND ec.idDescripcion= dm4.idDescripcion" _
                                & " AND perr.valorProteccion <> 1 ORDER BY e.idEscenario, a.idAmenaza, c.idControl"

            ' The result is returned untyped, so every name a caller uses must match an alias in
            ' the SQL above.
            Dim dsResultado As DataSet = New DataSet
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}

            db.ExecuteQuery(dsResultado, sql, CommandType.Text, cmdParameters)

            Return dsResultado
        End Function

        ''' <summary>
        ''' Uses the same joins and residual-risk function calls as AmenazaConDebilidadControl, but
        ''' keeps rows of every protection value. It selects only criterio1 and criterio3 and leaves
        ''' out detalleAmenaza.
        ''' </summary>
        Public Function ReporteProteccionExistentePorEscenarioAmenaza(ByVal IdEstudio As Integer) As System.Data.DataSet Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual.ReporteProteccionExistentePorEscenarioAmenaza
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            ' Both scenario and threat must be selected and marked tieneControl = 1. Every control
            ' row multiplies the scenario-threat pair, so one pair with three controls gives three
            ' rows. Ordering by scenario, threat and control keeps those rows adjacent.
            Dim sql As String = "SELECT e.idEscenario, e.descripcionEscenario" _
                                & ", a.idAmenaza, a.descripcionAmenaza" _
                                & ", ri.valorRiesgoInherente AS riesgoInherente,dm1.texto AS significadoRiesgo" _
                                & ", perr.valorProteccion AS valorProteccion, dm2.texto AS proteccionExistente" _
                                & ", dbo.fn_RiesgoResidual(perr.valorProteccion, a.idAmenaza, @idEstudio, 'VR')" _
                                & " AS valorProteccionResidual, dbo.fn_RiesgoResidual(perr.valorProteccion, a.idAmenaza, @idEstudio, 'DR') AS riesgoResidual" _
                                & ", eae.promedioClaseControl, eae.criterio1, eae.criterio3" _
                                & ",c.idControl,c.descripcionControl, c.detalleControl,dcc.texto AS TextoClase,dtc.texto AS TextoTipo,dm4.texto AS TextoEfectividad" _
                                & " FROM  EstudioEscenario ee, Escenario e" _
                                & ", EstudioAmenazaEscenario eae, EstudioAmenaza ea" _
                                & ", Amenaza a, RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm1" _
                                & ", ProtExistenteRiesgoResidualEmpresa perre,ProtExistenteRiesgoResidual perr, DescripcionModificada dm2" _
                                & ", DescripcionModificada dm3" _
                                & ", EstudioEscenarioAmenazaControl eeac,Control c,ClaseControl cc, DescripcionModificada dcc" _
                                & ",TipoControl tc,DescripcionModificada dtc" _
                                & ", EfectividadControl ec, DescripcionModificada dm4" _
                                & " WHERE ee.idEstudio = @idEstudio" _
                                & " AND  ee.idEscenario = e.idEscenario " _
                                & " AND  ee.idEstudioEscenario  = eae.idEstudioEscenario" _
                                & " AND eae.tieneControl = 1" _
                                & " AND  eae.idEstudioAmenaza  = ea.idEstudioAmenaza" _
                                & " AND  ea.idAmenaza  = a.idAmenaza" _
                                & " AND ea.seleccion  = 1" _
                                & " AND  ea.tieneControl = 1" _
                                & " AND  ea.idRiesgoInherente = ri.idRiesgo" _
                                & " AND ri.idRiesgo  = rie.idRiesgo" _
                                & " AND rie.idEmpresa  = ea.idEmpresa" _
                                & " AND rie.idDescripcion  = dm1.idDescripcion" _
                                & " AND eae.idProteccionEmpresa= perre.idProteccionEmpresa" _
                                & " AND perre.idProteccion = perr.idProteccion" _
                                & " AND perre.idDescripcionPE=dm2.idDescripcion" _
                                & " AND perre.idDescripcionRR=dm3.idDescripcion" _
                                & " AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario" _
                                & " AND c.idControl = eeac.idControl AND cc.idClase = c.idClase AND dcc.idDescripcion = cc.idDescripcion" _
                                & " AND tc.idTipo = c.idTipo AND dtc.idDescripcion = tc.idDescripcion" _
                                & " AND c.idEfectividadControl= ec.idEfectividadControl" _
                                & " AND ec.idDescripcion= dm4.idDescripcion ORDER BY e.idEscenario, a.idAmenaza, c.idControl "


            ' An untyped DataSet, built the same way as in the other reports.
            Dim dsResultado As DataSet = New DataSet
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEstudio", IdEstudio)}

            db.ExecuteQuery(dsResultado, sql, CommandType.Text, cmdParameters)

            Return dsResultado
        End Function

        ''' <summary>
        ''' Combines the percentage-band lookup with the company's display strings and the level
        ''' colour. It gives the texts and colour for the protection whose band contains the given
        ''' value.
        ''' </summary>
        Public Function ConsultarValorAndSignificadoPEPorPorcentaje(ByVal proteccionExistente As Decimal, ByVal idEmpresa As Integer) As DsProteccionRiesgo Implements IDaoProteccionExistenteRiesgoResidual.ConsultarValorAndSignificadoPEPorPorcentaje
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' For example, a value of 55.0 in a band 50–60 tied to protection 4 returns "4 - "
            ' plus each company text for protection 4, and the colorNivel of that protection's
            ' level. Shared band endpoints can return two rows, and a value outside every band
            ' returns none.
            Dim sql As String = "SELECT (CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) as descripcionPE, " &
                                "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) as descripcionRR, n.colorNivel FROM " &
                                "ProtExistenteRiesgoResidualEmpresa peemp, ProtExistenteRiesgoResidual pe, DescripcionModificada dpe, " &
                                "DescripcionModificada drr, PorcentajePe p, NivelRiesgo n WHERE peemp.idEmpresa = @idEmpresa AND " &
                                "p.limiteInferior <= @proteccionExistente AND @proteccionExistente <= p.limiteSuperior AND " &
                                "peemp.idProteccion = pe.idProteccion  AND peemp.idDescripcionRR = drr.idDescripcion AND " &
                                "peemp.idDescripcionPE = dpe.idDescripcion AND pe.idProteccion = p.idProteccion AND " &
                                "pe.idNivel = n.idNivel"
            Dim ds As New DsProteccionRiesgo
            Dim dsConsulta As New DataSet
            ' The two parameters are bound by the names @idEmpresa and @proteccionExistente. The
            ' second is the Decimal argument and is used twice in the range test.
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEmpresa", idEmpresa),
                                                   New CmdParameter("@proteccionExistente", proteccionExistente)}

            db.ExecuteQuery(dsConsulta, sql, CommandType.Text, cmdParameters)
            ' Only descripcionPE, descripcionRR and colorNivel come back. Merge fills those
            ' columns and leaves the other typed columns of the new rows empty.
            ds.TblProtExistenteRiesgoResidual.Merge(dsConsulta.Tables(0))

            Return ds
        End Function
        ''' <summary>
        ''' Report of the selected threats per scenario where the scenario-threat pair has
        ''' tieneControl = 0, ordered by scenario and then threat.
        ''' </summary>
        Public Function EvaluacionAmenazasSinControles(ByVal idEstudio As Integer) As System.Data.DataSet Implements AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual.EvaluacionAmenazasSinControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String

            ' The joins are written as explicit INNER JOINs, but they select the same way as the
            ' comma joins above. No control tables are joined, so rows are not multiplied per
            ' control. valorProteccionResidual is the raw catalog valorProteccion rather than a
            ' dbo.fn_RiesgoResidual result, and riesgoResidual is the residual-risk text. The
            ' aliases match those of ReporteProteccionExistentePorEscenarioAmenaza up to
            ' criterio3.
            sql = "SELECT Escenario.idEscenario, Escenario.descripcionEscenario, " +
                "Amenaza.idAmenaza, Amenaza.descripcionAmenaza, RiesgoInherente.valorRiesgoInherente AS riesgoInherente, " +
                "dm1.texto AS significadoRiesgo, ProtExistenteRiesgoResidual.valorProteccion AS valorProteccion, " +
                "dm2.texto AS proteccionExistente, ProtExistenteRiesgoResidual.valorProteccion AS valorProteccionResidual, " +
                "dm3.texto AS riesgoResidual, EstudioAmenazaEscenario.promedioClaseControl, EstudioAmenazaEscenario.criterio1, " +
                "EstudioAmenazaEscenario.criterio3 " +
                "FROM EstudioEscenario INNER JOIN Escenario " +
                "ON EstudioEscenario.idEscenario = Escenario.idEscenario INNER JOIN EstudioAmenazaEscenario " +
                "ON EstudioEscenario.idEstudioEscenario  = EstudioAmenazaEscenario.idEstudioEscenario INNER JOIN EstudioAmenaza " +
                "ON EstudioAmenazaEscenario.idEstudioAmenaza = EstudioAmenaza.idEstudioAmenaza INNER JOIN Amenaza " +
                "ON EstudioAmenaza.idAmenaza  = Amenaza.idAmenaza INNER JOIN RiesgoInherente " +
                "ON EstudioAmenaza.idRiesgoInherente = RiesgoInherente.idRiesgo INNER JOIN RiesgoInherenteEmpresa " +
                "ON RiesgoInherente.idRiesgo  = RiesgoInherenteEmpresa.idRiesgo " +
                "AND RiesgoInherenteEmpresa.idEmpresa  = EstudioAmenaza.idEmpresa INNER JOIN DescripcionModificada AS dm1 " +
                "ON RiesgoInherenteEmpresa.idDescripcion  = dm1.idDescripcion INNER JOIN ProtExistenteRiesgoResidualEmpresa " +
                "ON EstudioAmenazaEscenario.idProteccionEmpresa= ProtExistenteRiesgoResidualEmpresa.idProteccionEmpresa INNER JOIN ProtExistenteRiesgoResidual " +
                "ON ProtExistenteRiesgoResidualEmpresa.idProteccion = ProtExistenteRiesgoResidual.idProteccion INNER JOIN DescripcionModificada AS dm2 " +
                "ON ProtExistenteRiesgoResidualEmpresa.idDescripcionPE = dm2.idDescripcion INNER JOIN DescripcionModificada AS dm3 " +
                "ON ProtExistenteRiesgoResidualEmpresa.idDescripcionRR = dm3.idDescripcion " +
                "WHERE EstudioEscenario.idEstudio = @idEstudio " +
                "AND EstudioAmenazaEscenario.tieneControl = 0 " +
                "AND EstudioAmenaza.seleccion  = 1 " +
                "ORDER BY Escenario.idEscenario, Amenaza.idAmenaza "

            Dim dsResultado As DataSet = New DataSet
            ' @idEstudio filters EstudioEscenario only. The threats reach the study through the
            ' scenario-threat link.
            Dim cmdParameters() As CmdParameter = {New CmdParameter("@idEstudio", idEstudio)}

            ' As with the other reports, the filled DataSet is returned unchanged and may be
            ' empty.
            db.ExecuteQuery(dsResultado, sql, CommandType.Text, cmdParameters)

            Return dsResultado
        End Function
    End Class
End Namespace
