Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos

Namespace SistemaGestionRiesgos

    Partial Public Class DaoEstudioAmenazaControl
        Implements IDaoEstudioAmenazaControl

        ''' <summary>
        ''' This method builds a summary with one row per scenario and risk category of the study,
        ''' each holding the rounded average protection. Rows are sorted by scenario id and then
        ''' category id, so all rows of one scenario are contiguous.
        ''' </summary>
        Public Function ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim vParametros() As CmdParameter

            ' Averaging as float keeps the fraction before ROUND, so values 2, 3 and 3 give 2.67
            ' and round to 3. AVG counts joined rows, not distinct protections, so a value reached
            ' through two categories or threats is counted twice. Every table in the comma list is
            ' an inner join through WHERE, so a row missing any link drops out.
            sql = "SELECT e.idEscenario, e.descripcionEscenario, " & _
                    "cr.idCategoriaRiesgo, " & _
                    "cr.descripcionCategoria, " & _
                    "ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as proteccionExistente, " & _
                    "ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as riesgoResidual " & _
                    "FROM EstudioEscenario ee, " & _
                    "Escenario e, " & _
                    "EscenarioCategoria ec, " & _
                    "EstudioCategoria ect, " & _
                    "EstudioAmenaza ea, " & _
                    " ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee, " & _
                    " RiesgoAmenazaEstudio rae,	" & _
                    "RiesgoAmenaza ra, " & _
                    "Amenaza a, " & _
                    " CategoriaRiesgo cr, " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe " & _
                    "WHERE ee.idEstudio = @idEstudio " & _
                    "AND ee.idEscenario = e.idEscenario " & _
                    "AND ee.idEstudioEscenario = ec.idEstudioEscenario " & _
                    "AND ec.idEstudioCategoria = ect.idEstudioCategoria " & _
                    "AND ect.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                    "AND ra.idAmenaza = a.idAmenaza " & _
                    "AND a.idAmenaza = ea.idAmenaza " & _
                    "AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                    "AND ee.idEstudio = ea.idEstudio " & _
                    "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pe.idProteccion = pee.idProteccion " & _
                    "AND pee.idDescripcionRR = drr.idDescripcion " & _
                    "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                    "AND pee.idEmpresa = ea.idEmpresa " & _
                    "GROUP BY e.idEscenario, e.descripcionEscenario, cr.idCategoriaRiesgo, cr.descripcionCategoria " & _
                    "ORDER BY e.idEscenario, cr.idCategoriaRiesgo"

            ds = New DataSet
            ' ReDim sets the upper bound, so (0) gives one slot.
            ReDim vParametros(0)
            ' The name must match the @idEstudio token in the SQL text exactly.
            vParametros(0) = New CmdParameter("@idEstudio", IdEstudio)

            ' A study with no matching rows makes the query return no rows rather than raise an
            ' error.
            bd.ExecuteQuery(ds, sql, CommandType.Text, vParametros)

            Return ds

        End Function

        ''' <summary>
        ''' This method averages protection for one scenario of the study across all its categories
        ''' and threats. It returns one rounded integer. The protection must belong to the same
        ''' company as the study threat (pee.idEmpresa = ea.idEmpresa).
        ''' </summary>
        Public Function ObtenerValorProteccionEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As Integer Implements IDaoEstudioAmenazaControl.ObtenerValorProteccionEscenario
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim pars() As CmdParameter

            sql = "SELECT ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) AS descripcionPE FROM " & _
                    "EstudioEscenario ee, Escenario e, " & _
                    "EscenarioCategoria ec, EstudioCategoria ect, " & _
                    "EstudioAmenaza ea, " & _
                    " ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee, " & _
                    " RiesgoAmenazaEstudio rae,	" & _
                    "RiesgoAmenaza ra, " & _
                    "Amenaza a, " & _
                    " CategoriaRiesgo cr " & _
                    " WHERE ee.idEstudio = @idEstudio " & _
                    "AND ee.idEscenario = @idEscenario " & _
                    "AND ee.idEstudioEscenario = ec.idEstudioEscenario " & _
                    "AND ec.idEstudioCategoria = ect.idEstudioCategoria " & _
                    "AND ect.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                    "AND ra.idAmenaza = a.idAmenaza " & _
                    "AND a.idAmenaza = ea.idAmenaza " & _
                    "AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                    "AND ee.idEstudio = ea.idEstudio " & _
                    "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pe.idProteccion = pee.idProteccion " & _
                    "AND pee.idEmpresa = ea.idEmpresa"


            ds = New DataSet
            ' ReDim pars(1) gives two slots, index 0 and 1.
            ReDim pars(1)
            pars(0) = New CmdParameter("@idEstudio", idEstudio)
            pars(1) = New CmdParameter("@idEscenario", idEscenario)

            bd.ExecuteQuery(ds, sql, CommandType.Text, pars)
            ' An aggregate with no GROUP BY always returns exactly one row, so Rows(0) exists even
            ' when nothing matches. In that case AVG yields NULL, and converting DBNull to Integer
            ' throws InvalidCastException. The returned value is a float such as 3.0, and the
            ' implicit conversion to Integer needs Option Strict Off.
            Return ds.Tables(0).Rows(0).Item(0)
        End Function


        ''' <summary>
        ''' This is the detail behind the scenario/category summary: one row per joined scenario,
        ''' category and threat, with no averaging. Ordering by scenario, category and threat puts
        ''' each summary group's rows together.
        ''' </summary>
        Public Function ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim vParametros() As CmdParameter

            sql = "SELECT e.idEscenario, cr.idCategoriaRiesgo, a.idAmenaza, e.descripcionEscenario, cr.descripcionCategoria, " & _
                    "a.descripcionAmenaza, " & _
                    "(CONVERT(VARCHAR,pe.valorProteccion)+ ' - ' + dpe.texto) as descripcionPE, " & _
                    "(CONVERT(VARCHAR,pe.valorProteccion)+ ' - ' + drr.texto) as descripcionRR " & _
                    "FROM EstudioEscenario ee, " & _
                    "Escenario e, " & _
                    "EscenarioCategoria ec, " & _
                    "EstudioCategoria ect, " & _
                    "EstudioAmenaza ea, " & _
                    " ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee, " & _
                    " RiesgoAmenazaEstudio rae,	" & _
                    "RiesgoAmenaza ra, " & _
                    "Amenaza a, " & _
                    " CategoriaRiesgo cr, " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe " & _
                    "WHERE ee.idEstudio = @idEstudio " & _
                    "AND ee.idEscenario = e.idEscenario " & _
                    "AND ee.idEstudioEscenario = ec.idEstudioEscenario " & _
                    "AND ec.idEstudioCategoria = ect.idEstudioCategoria " & _
                    "AND ect.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                    "AND ra.idAmenaza = a.idAmenaza " & _
                    "AND a.idAmenaza = ea.idAmenaza " & _
                    "AND ra.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                    "AND ee.idEstudio = ea.idEstudio " & _
                    "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pe.idProteccion = pee.idProteccion " & _
                    "AND pee.idDescripcionRR = drr.idDescripcion " & _
                    "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                    "AND pee.idEmpresa = ea.idEmpresa ORDER BY e.idEscenario, cr.idCategoriaRiesgo, a.idAmenaza "


            ds = New DataSet
            ReDim vParametros(0)
            vParametros(0) = New CmdParameter("@idEstudio", IdEstudio)

            bd.ExecuteQuery(ds, sql, CommandType.Text, vParametros)

            Return ds

        End Function

        ''' <summary>
        ''' The argument order is study, scenario, then category. This method averages protection
        ''' for one category within one scenario of the study. The protection must belong to the
        ''' same company as the category (pee.idEmpresa = cr.idEmpresa).
        ''' </summary>
        Public Function ObtenerValorProteccionCategoriaRiesgoEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdCategoriaRiesgo As Integer) As Integer Implements IDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoEscenario
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim pars() As CmdParameter

            ' drr and dpe contribute no selected column, but the joins still drop any protection
            ' that lacks either description from the average.
            sql = "SELECT ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) AS descripcionPE FROM " & _
                    "EstudioCategoria ec, CategoriaRiesgo cr, " & _
                    "EstudioEscenario ee, Escenario e, " & _
                    "EstudioAmenazaEscenario eae, " & _
                    "EscenarioCategoria esc, " & _
                    "ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee, " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe, " & _
                    "EstudioAmenaza ea, " & _
                    " Amenaza a " & _
                    "WHERE ec.idEstudio = @idEstudio " & _
                    "AND ee.idEscenario = @idEscenario " & _
                    "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                    "AND ec.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                    "AND ec.idEstudio = ee.idEstudio " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pee.idProteccion = pe.idProteccion " & _
                    "AND pee.idDescripcionRR = drr.idDescripcion " & _
                    "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                    "AND pee.idEmpresa = cr.idEmpresa " & _
                    "AND esc.idEstudioEscenario = ee.idEstudioEscenario " & _
                    "AND esc.idEstudioCategoria = ec.idEstudioCategoria " & _
                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idAmenaza = a.idAmenaza "

            ds = New DataSet
            ' ReDim pars(2) gives three slots, one per @ token in the SQL.
            ReDim pars(2)
            pars(0) = New CmdParameter("@idEstudio", idEstudio)
            pars(1) = New CmdParameter("@idEscenario", idEscenario)
            pars(2) = New CmdParameter("@idCategoriaRiesgo", IdCategoriaRiesgo)

            bd.ExecuteQuery(ds, sql, CommandType.Text, pars)
            ' The same single-row rule holds here: when nothing matches, DBNull makes the Integer
            ' conversion throw.
            Return ds.Tables(0).Rows(0).Item(0)
        End Function

        ''' <summary>
        ''' This method averages protection for one organisational area of the study. Each value is
        ''' taken from the protection linked on EscenarioArea, one per area-scenario link.
        ''' </summary>
        Public Function ObtenerValorProteccionArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As Integer Implements IDaoEstudioAmenazaControl.ObtenerValorProteccionArea
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim pars() As CmdParameter

            sql = "SELECT ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionPE " & _
                    "FROM EstudioArea eao, AreaOrganizacional ao, EscenarioArea esa, " & _
                    "EstudioEscenario ee,  " & _
                    "Escenario e, " & _
                    "ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee " & _
                    "WHERE  " & _
                    "eao.idEstudio = @idEstudio " & _
                    "AND eao.idArea = @idArea " & _
                    "AND eao.idEstudioArea = esa.idEstudioArea " & _
                    "AND esa.idEstudioEscenario = ee.idEstudioEscenario " & _
                    "AND ee.idEscenario = e.idEscenario " & _
                    "AND esa.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pee.idProteccion = pe.idProteccion " & _
                    "AND pee.idEmpresa = ao.idEmpresa"


            ds = New DataSet
            ReDim pars(1)
            pars(0) = New CmdParameter("@idEstudio", idEstudio)
            pars(1) = New CmdParameter("@idArea", idArea)

            bd.ExecuteQuery(ds, sql, CommandType.Text, pars)
            Return ds.Tables(0).Rows(0).Item(0)

        End Function

        ''' <summary>
        ''' This method returns one row per area-scenario link with its value and text, and does no
        ''' averaging. Rows are ordered by area and then scenario. The protection must belong to the
        ''' area's company.
        ''' </summary>
        Public Function ReporteResumenPEyRREscenariosAgrupadosPorAreas(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteResumenPEyRREscenariosAgrupadosPorAreas

            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim vParametros() As CmdParameter

            sql = "SELECT ao.idArea, ao.nombreArea, e.idEscenario, e.descripcionEscenario, " & _
                    "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) as descripcionRR, " & _
                    "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) as descripcionPE " & _
                    "FROM EstudioArea eao, AreaOrganizacional ao, EscenarioArea esa, " & _
                    "EstudioEscenario ee,  " & _
                    "Escenario e, " & _
                    "ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee,  " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe " & _
                    "WHERE eao.idEstudio = @idEstudio " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND eao.idEstudioArea = esa.idEstudioArea " & _
                    "AND esa.idEstudioEscenario = ee.idEstudioEscenario " & _
                    "AND ee.idEscenario = e.idEscenario " & _
                    "AND esa.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pee.idProteccion = pe.idProteccion " & _
                    "AND pee.idEmpresa = ao.idEmpresa " & _
                    "AND pee.idDescripcionRR = drr.idDescripcion " & _
                    "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                    "ORDER BY ao.idArea, e.idEscenario "

            ds = New DataSet
            ReDim vParametros(0)
            vParametros(0) = New CmdParameter("@idEstudio", IdEstudio)

            bd.ExecuteQuery(ds, sql, CommandType.Text, vParametros)

            Return ds
        End Function

        ''' <summary>
        ''' The argument order is study, scenario, then area, so callers must pass the scenario id
        ''' before the area id. The result is a single rounded average, and it fails on a
        ''' non-matching combination as described for the scenario average.
        ''' </summary>
        Public Function ObtenerValorProteccionAreaEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal idArea As Integer) As Integer Implements IDaoEstudioAmenazaControl.ObtenerValorProteccionAreaEscenario
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim pars() As CmdParameter

            ' eae and eaa are joined on the same study threat and on the scenario of the area
            ' link, so only threats tied to both the area and the scenario enter the average.
            sql = "SELECT ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionPE " & _
                    "FROM EstudioArea eao, AreaOrganizacional ao, EscenarioArea esa, " & _
                    "EstudioEscenario ee,  " & _
                    "Escenario e, " & _
                    "ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee, " & _
                    " EstudioAmenazaArea eaa, " & _
                    "EstudioAmenaza ea, Amenaza a, " & _
                    "EstudioAmenazaEscenario eae " & _
                    "WHERE eao.idEstudio = @idEstudio " & _
                    "AND ee.idEscenario = @idEscenario " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND eao.idArea = @idArea " & _
                    "AND eao.idEstudioArea = esa.idEstudioArea " & _
                    "AND esa.idEstudioEscenario = ee.idEstudioEscenario " & _
                    "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pee.idProteccion = pe.idProteccion " & _
                    "AND pee.idEmpresa = ao.idEmpresa " & _
                    "AND eao.idEstudioArea = eaa.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idAmenaza = a.idAmenaza " & _
                    "AND eae.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                    "AND eae.idEstudioEscenario = esa.idEstudioEscenario "

            ds = New DataSet
            ReDim pars(2)
            pars(0) = New CmdParameter("@idEstudio", idEstudio)
            pars(1) = New CmdParameter("@idEscenario", idEscenario)
            pars(2) = New CmdParameter("@idArea", idArea)

            bd.ExecuteQuery(ds, sql, CommandType.Text, pars)
            Return ds.Tables(0).Rows(0).Item(0)
        End Function

        ''' <summary>
        ''' A threat appears only when it is linked both to the row's area (eaa) and to the row's
        ''' scenario (eae), because both links share idEstudioAmenaza. Rows are not aggregated and
        ''' are ordered by area, scenario and threat.
        ''' </summary>
        Public Function ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim vParametros() As CmdParameter

            sql = "SELECT ao.idArea, ao.nombreArea, e.idEscenario, e.descripcionEscenario, " & _
                    "a.idAmenaza, a.descripcionAmenaza, " & _
                    "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + drr.texto) as descripcionRR, " & _
                    "(CONVERT(VARCHAR, pe.valorProteccion) + ' - ' + dpe.texto) as descripcionPE " & _
                    "FROM EstudioArea eao, AreaOrganizacional ao, EscenarioArea esa, " & _
                    "EstudioEscenario ee,  " & _
                    "Escenario e, " & _
                    "ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee,  " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe, " & _
                    " EstudioAmenazaArea eaa, " & _
                    "EstudioAmenaza ea, Amenaza a, " & _
                    "EstudioAmenazaEscenario eae " & _
                    " WHERE eao.idEstudio = @idEstudio " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND eao.idEstudioArea = esa.idEstudioArea " & _
                    "AND esa.idEstudioEscenario = ee.idEstudioEscenario " & _
                    "AND ee.idEscenario = e.idEscenario " & _
                    "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pee.idProteccion = pe.idProteccion " & _
                    "AND pee.idEmpresa = ao.idEmpresa " & _
                    "AND pee.idDescripcionRR = drr.idDescripcion " & _
                    "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                    "AND eao.idEstudioArea = eaa.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idAmenaza = a.idAmenaza " & _
                    "AND eae.idEstudioAmenaza = eaa.idEstudioAmenaza " & _
                    "AND eae.idEstudioEscenario = esa.idEstudioEscenario " & _
                    "ORDER BY ao.idArea, e.idEscenario, a.idAmenaza "

            ds = New DataSet
            ReDim vParametros(0)
            vParametros(0) = New CmdParameter("@idEstudio", IdEstudio)

            bd.ExecuteQuery(ds, sql, CommandType.Text, vParametros)

            Return ds
        End Function

        ''' <summary>
        ''' This method averages protection for one risk category across every area the category is
        ''' linked to through AreaCategoria.
        ''' </summary>
        Public Function ObtenerValorProteccionCategoriaRiesgoArea(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As Integer Implements IDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoArea
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim pars() As CmdParameter

            sql = "SELECT	" & _
                   "ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionPE " & _
                   "FROM EstudioCategoria ec, " & _
                   "CategoriaRiesgo cr, " & _
                   "AreaCategoria ac, " & _
                   "EstudioArea eao, " & _
                   "AreaOrganizacional ao, " & _
                   "EstudioAmenazaArea eaa, " & _
                   "EstudioAmenaza ea, " & _
                   "ProtExistenteRiesgoResidual pe, " & _
                   "ProtExistenteRiesgoResidualEmpresa pee " & _
                   " WHERE ec.idEstudio = @idEstudio " & _
                   "AND ec.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                   "AND ec.idEstudioCategoria = ac.idEstudioCategoria " & _
                   "AND ac.idEstudioArea = eao.idEstudioArea " & _
                   "AND eao.idArea = ao.idArea " & _
                   "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                   "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                   "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                   "AND pee.idProteccion = pe.idProteccion " & _
                   "AND pee.idEmpresa = ao.idEmpresa"

            ds = New DataSet
            ReDim pars(1)
            pars(0) = New CmdParameter("@idEstudio", idEstudio)
            pars(1) = New CmdParameter("@idCategoriaRiesgo", idCategoriaRiesgo)

            bd.ExecuteQuery(ds, sql, CommandType.Text, pars)
            Return ds.Tables(0).Rows(0).Item(0)

        End Function

        ''' <summary>
        ''' This method builds a summary with one row per category and area, each holding the
        ''' rounded average. Rows are ordered by category and then area.
        ''' </summary>
        Public Function ReporteResumenPEyRRAreasAgrupadasPorCategorias(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteResumenPEyRRAreasAgrupadasPorCategorias
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim vParametros() As CmdParameter

            ' The category and area names sit in GROUP BY only because SQL requires every
            ' non-aggregated selected column there. Grouping still happens per id pair.
            sql = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, ao.idArea, ao.nombreArea, " & _
                    "ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionPE, " & _
                    "ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionRR " & _
                    "FROM EstudioCategoria ec, " & _
                    "CategoriaRiesgo cr, " & _
                    "AreaCategoria ac, " & _
                    "EstudioArea eao, " & _
                    "AreaOrganizacional ao, " & _
                    "EstudioAmenazaArea eaa, " & _
                    "EstudioAmenaza ea, " & _
                    "ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee,  " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe " & _
                    "WHERE ec.idEstudio = @idEstudio " & _
                    "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                    "AND ec.idEstudioCategoria = ac.idEstudioCategoria " & _
                    "AND ac.idEstudioArea = eao.idEstudioArea " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pee.idProteccion = pe.idProteccion " & _
                    "AND pee.idEmpresa = ao.idEmpresa " & _
                    "AND pee.idDescripcionRR = drr.idDescripcion " & _
                    "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                    "GROUP BY cr.idCategoriaRiesgo, cr.descripcionCategoria, ao.idArea, ao.nombreArea " & _
                    "ORDER BY cr.idCategoriaRiesgo, ao.idArea "

            ds = New DataSet
            ReDim vParametros(0)
            vParametros(0) = New CmdParameter("@idEstudio", IdEstudio)

            bd.ExecuteQuery(ds, sql, CommandType.Text, vParametros)

            Return ds
        End Function

        ''' <summary>
        ''' The argument order is study, area, then category. Here the protection comes from the
        ''' threat-scenario link (eae), not from EstudioAmenaza as in the other area averages. A
        ''' threat counts only if RiesgoAmenaza ties it to the requested category and the study
        ''' category is linked to the area.
        ''' </summary>
        Public Function ObtenerValorProteccionCategoriaRiesgoEscenarioArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdCategoriaRiesgo As Integer) As Integer Implements IDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoEscenarioArea
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim pars() As CmdParameter

            sql = "SELECT ROUND(AVG(CONVERT(float, pe.valorProteccion)),0) as descripcionPE" & _
                    " FROM " & _
                   "EstudioCategoria ec, " & _
                   "CategoriaRiesgo cr, " & _
                   "AreaCategoria ac, " & _
                   "EstudioArea eao, " & _
                   "AreaOrganizacional ao, " & _
                   "EstudioAmenazaArea eaa, " & _
                   "EstudioAmenaza ea, " & _
                   "ProtExistenteRiesgoResidual pe, " & _
                   "ProtExistenteRiesgoResidualEmpresa pee,  " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe, " & _
                    " Amenaza a, " & _
                    "RiesgoAmenazaEstudio rae, " & _
                    "RiesgoAmenaza ra, " & _
                    "EstudioAmenazaEscenario eae, " & _
                    "EstudioEscenario ee " & _
                    "WHERE ec.idEstudio = @idEstudio " & _
                   "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                   "AND ec.idCategoriaRiesgo = @idCategoriaRiesgo " & _
                   "AND ec.idEstudioCategoria = ac.idEstudioCategoria " & _
                   "AND ac.idEstudioArea = eao.idEstudioArea " & _
                   "AND eao.idArea = ao.idArea " & _
                   "AND eao.idArea = @idArea " & _
                   "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                   "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                   "AND eae.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                   "AND pee.idProteccion = pe.idProteccion " & _
                   "AND pee.idEmpresa = ao.idEmpresa " & _
                    "AND ea.idAmenaza = a.idAmenaza " & _
                    "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND ee.idEstudio = ea.idEstudio " & _
                    "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
                    "AND cr.idCategoriaRiesgo = ra.idCategoriaRiesgo " & _
                    "AND a.idAmenaza = ra.idAmenaza"

            ds = New DataSet
            ReDim pars(2)
            pars(0) = New CmdParameter("@idEstudio", idEstudio)
            pars(1) = New CmdParameter("@idArea", idArea)
            pars(2) = New CmdParameter("@idCategoriaRiesgo", IdCategoriaRiesgo)

            bd.ExecuteQuery(ds, sql, CommandType.Text, pars)
            Return ds.Tables(0).Rows(0).Item(0)
        End Function

        ''' <summary>
        ''' This is the detail behind the category/area summary, including the scenario. It uses the
        ''' same eae protection source and category filter as the category-area average.
        ''' </summary>
        Public Function ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle(ByVal IdEstudio As Integer) As DataSet Implements IDaoEstudioAmenazaControl.ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim vParametros() As CmdParameter

            sql = "SELECT cr.idCategoriaRiesgo, cr.descripcionCategoria, ao.idArea, ao.nombreArea, " & _
                    "a.idAmenaza, a.descripcionAmenaza, " & _
                    "e.idEscenario, e.descripcionEscenario, " & _
                    "(CONVERT(VARCHAR,pe.valorProteccion)+ ' - ' + dpe.texto) as descripcionPE, " & _
                    "(CONVERT(VARCHAR,pe.valorProteccion)+ ' - ' + drr.texto) as descripcionRR " & _
                    "FROM EstudioCategoria ec, " & _
                    "CategoriaRiesgo cr, " & _
                    "AreaCategoria ac, " & _
                    "EstudioArea eao, " & _
                    "AreaOrganizacional ao, " & _
                    "EstudioAmenazaArea eaa, " & _
                    "EstudioAmenaza ea, " & _
                    "ProtExistenteRiesgoResidual pe, " & _
                    "ProtExistenteRiesgoResidualEmpresa pee,  " & _
                    "DescripcionModificada drr, " & _
                    "DescripcionModificada dpe, " & _
                    "Amenaza a, " & _
                    "RiesgoAmenazaEstudio rae, " & _
                    "RiesgoAmenaza ra, " & _
                    "EstudioAmenazaEscenario eae, " & _
                    "EstudioEscenario ee, " & _
                    "Escenario e " & _
                    "WHERE ec.idEstudio = @idEstudio " & _
                    "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo " & _
                    "AND ec.idEstudioCategoria = ac.idEstudioCategoria " & _
                    "AND ac.idEstudioArea = eao.idEstudioArea " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND eae.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                    "AND pee.idProteccion = pe.idProteccion " & _
                    "AND pee.idEmpresa = ao.idEmpresa " & _
                    "AND pee.idDescripcionRR = drr.idDescripcion " & _
                    "AND pee.idDescripcionPE = dpe.idDescripcion " & _
                    "AND ea.idAmenaza = a.idAmenaza " & _
                    "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND ee.idEstudio = ea.idEstudio " & _
                    "AND e.idEscenario = ee.idEscenario " & _
                    "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza " & _
                    "AND a.idAmenaza = ra.idAmenaza " & _
                    "AND cr.idCategoriaRiesgo = ra.idCategoriaRiesgo " & _
                    "ORDER BY cr.idCategoriaRiesgo, ao.idArea, e.idEscenario, a.idAmenaza "

            ds = New DataSet
            ReDim vParametros(0)
            vParametros(0) = New CmdParameter("@idEstudio", IdEstudio)

            bd.ExecuteQuery(ds, sql, CommandType.Text, vParametros)

            Return ds
        End Function

        ''' <summary>
        ''' This method averages protection for one area across every study category linked to it. A
        ''' threat counts only when RiesgoAmenaza ties it to one of those categories.
        ''' </summary>
        Public Function ObtenerValorProteccionAreaCategoria(ByVal idEstudio As Integer, ByVal idArea As Integer) As Integer Implements IDaoEstudioAmenazaControl.ObtenerValorProteccionAreaCategoria
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sql As String
            Dim ds As DataSet
            Dim pars() As CmdParameter

            sql = "SELECT	" & _
                   "ROUND(AVG(CONVERT(float,pe.valorProteccion)),0) as descripcionPE " & _
                   "FROM EstudioCategoria ec, " & _
                   "AreaCategoria ac, " & _
                   "EstudioArea eao, " & _
                   "AreaOrganizacional ao, " & _
                   "EstudioAmenazaArea eaa, " & _
                   "EstudioAmenaza ea, " & _
                   "ProtExistenteRiesgoResidual pe, " & _
                   "ProtExistenteRiesgoResidualEmpresa pee, " & _
                   "RiesgoAmenazaEstudio rae, " & _
                   "RiesgoAmenaza ra " & _
                   "WHERE ec.idEstudio = @idEstudio " & _
                   "AND eao.idArea = @idArea " & _
                   "AND ec.idEstudioCategoria = ac.idEstudioCategoria " & _
                   "AND ac.idEstudioArea = eao.idEstudioArea " & _
                   "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                   "AND eaa.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                   "AND ea.idProteccionEmpresa = pee.idProteccionEmpresa " & _
                   "AND pee.idProteccion = pe.idProteccion " & _
                   "AND pee.idEmpresa = ao.idEmpresa " & _
                   "AND rae.idEstudioCategoria = ec.idEstudioCategoria " & _
                   "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                   "AND ra.idAmenaza = ea.idAmenaza"

            ds = New DataSet
            ReDim pars(1)
            pars(0) = New CmdParameter("@idEstudio", idEstudio)
            pars(1) = New CmdParameter("@idArea", idArea)

            bd.ExecuteQuery(ds, sql, CommandType.Text, pars)
            Return ds.Tables(0).Rows(0).Item(0)
        End Function

    End Class

End Namespace
