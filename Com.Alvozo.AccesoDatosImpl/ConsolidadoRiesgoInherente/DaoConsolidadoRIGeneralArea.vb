' Reads consolidated inherent-risk figures from the database at four levels of detail: per area of
' a company, per risk category within one area, the threats of one area and category, and all
' threats of an area with their risk level. Each method resolves an IDataBase from the locator,
' runs a parameterized SQL text over the same chain of inner-joined tables (area, study area,
' study threat, threat, risk, category, inherent risk), and merges the first result table into a
' new typed dataset. No state is kept between calls, so any method can be called alone, although
' the idArea and idCategoriaRiesgo each one returns are the keys the next level down takes.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos

Namespace ConsolidadoRiesgoInherente
    ''' <summary>
    ''' Has no fields; each method fetches its own database service and builds its own result
    ''' object, so one instance can serve calls in any order.
    ''' </summary>
    Public Class DaoConsolidadoRIGeneralArea
        Implements IDaoConsolidadoRIGeneralArea


        ''' <summary>
        '''  Devuelve la entidad con empresa == idEmpresa
        ''' </summary>
        ''' <param name="idEmpresa">ID por el cual se hace la busqueda</param>
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsAreaOrganizacional Implements IDaoConsolidadoRIGeneralArea.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea
            ' The service is resolved on every call; CType throws InvalidCastException if the
            ' locator returns something that is not an IDataBase.
            Dim db As IDataBase = CType(ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' Joins are written as WHERE equalities, so they act as inner joins: an area with no
            ' complete chain from study down to a company inherent-risk row is left out of the
            ' result instead of showing zero. Each area can fan out into one row per study,
            ' threat, risk and category combination, which is why threats are counted with
            ' DISTINCT. The average is taken over all joined rows rather than once per threat.
            ' Converting to Float keeps AVG from truncating integer values, and ROUND(...,0) gives
            ' a whole number: values 3, 4 and 4 average 3.67 and become 4.
            Dim comando As String = "SELECT " & _
                                        " ao.idEmpresa, " & _
                                        "ao.idArea," & _
                                        "ao.nombreArea, " & _
                                        " COUNT(DISTINCT a.idAmenaza) AS TotalAmenazas, " & _
                                        "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) AS valorRiesgoInherente" & _
                                    " FROM " & _
                                        " AreaOrganizacional ao, " & _
                                        "EstudioArea ea, " & _
                                        "EstudioAmenazaArea eaa, " & _
                                        "EstudioAmenaza eam, " & _
                                        "Amenaza a, " & _
                                        "RiesgoAmenaza ra , " & _
                                        "RiesgoAmenazaEstudio rae, " & _
                                        "EstudioCategoria ec, " & _
                                        "CategoriaRiesgo cr, " & _
                                        "RiesgoInherente ri, " & _
                                        "RiesgoInherenteEmpresa rie" & _
                                    " WHERE" & _
                                        "(ao.idEmpresa = @idEmpresa)" & _
                                        " AND ao.idArea  = ea.idArea" & _
                                        " AND ea.idEstudioArea  = eaa.idEstudioArea" & _
                                        " AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza" & _
                                        " AND eam.idAmenaza  = a.idAmenaza" & _
                                        " AND a.idAmenaza  = ra.idAmenaza" & _
                                        " AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza" & _
                                        " AND rae.idEstudioCategoria = ec.idEstudioCategoria" & _
                                        " AND ec.idEstudio = ea.idEstudio" & _
                                        " AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
                                        " AND cr.idEmpresa = ao.idEmpresa" & _
                                        " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                                        " AND ri.idRiesgo  = rie.idRiesgo" & _
                                        " AND rie.idEmpresa = ao.idEmpresa" & _
                                    " GROUP BY ao.idEmpresa, ao.idArea,ao.nombreArea"


            ' A new typed dataset is built per call and handed to the caller, who owns it.
            Dim area As New DsAreaOrganizacional
            Dim ds As New DataSet()

            ' In VB the bound is the upper index, so this declares one element, enough for the
            ' single @idEmpresa placeholder.
            Dim parametros(0) As CmdParameter


            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
            ' ExecuteQuery is given the DataSet to fill and the SQL as plain text
            ' (CommandType.Text), with idEmpresa passed as a parameter rather than concatenated
            ' into the string.
            db.ExecuteQuery(ds, comando, CommandType.Text, parametros)
            ' DataTable.Merge matches columns by name and, with its default missing-schema action,
            ' adds result columns the typed table lacks instead of dropping them. Tables(0) throws
            ' if the DataSet came back with no table.
            area.TblAreaOrganizacional.Merge(ds.Tables(0))
            Return area
        End Function


        ''' <summary>
        ''' Narrows the per-area figures to one area of one company and regroups them by risk
        ''' category. It uses the same join chain, DISTINCT threat count and rounded float average
        ''' as the per-area query, so, for example, an area whose rows spread over two categories
        ''' yields two rows, each with its own count and average.
        ''' </summary>
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, ByVal idEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo Implements IDaoConsolidadoRIGeneralArea.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria
            Dim db As IDataBase = CType(ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' The category description is a GROUP BY key next to its id, because SQL requires
            ' every selected non-aggregated column to be grouped.
            Dim comando As String = "SELECT " & _
                                        "ao.idEmpresa, " & _
                                        "ao.idArea, " & _
                                        "ec.idCategoriaRiesgo, " & _
                                        "cr.descripcionCategoria, " & _
                                        "COUNT(distinct a.idAmenaza) AS TotalAmenazas, " & _
                                        "ROUND(AVG(CONVERT(Float,ri.valorRiesgoInherente)),0) AS valorRiesgoInherente" & _
                                  " FROM " & _
                                        " AreaOrganizacional ao, " & _
                                        "EstudioArea ea, " & _
                                        "EstudioAmenazaArea eaa, " & _
                                        "EstudioAmenaza eam, " & _
                                        "Amenaza a, " & _
                                        "RiesgoAmenaza ra , " & _
                                        "RiesgoAmenazaEstudio rae, " & _
                                        "EstudioCategoria ec, " & _
                                        "CategoriaRiesgo cr, " & _
                                        "RiesgoInherente ri, " & _
                                        "RiesgoInherenteEmpresa rie" & _
                                    " WHERE" & _
                                        "(ao.idEmpresa = @idEmpresa)" & _
                                        " AND ao.idArea  = @idArea" & _
                                        " AND ao.idArea= ea.idArea" & _
                                        " AND ea.idEstudioArea  = eaa.idEstudioArea" & _
                                        " AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza" & _
                                        " AND eam.idAmenaza  = a.idAmenaza" & _
                                        " AND a.idAmenaza  = ra.idAmenaza" & _
                                        " AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza" & _
                                        " AND rae.idEstudioCategoria = ec.idEstudioCategoria" & _
                                        " AND ec.idEstudio = ea.idEstudio" & _
                                        " AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
                                        " AND cr.idEmpresa = ao.idEmpresa" & _
                                        " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                                        " AND ri.idRiesgo  = rie.idRiesgo" & _
                                        " AND rie.idEmpresa = ao.idEmpresa" & _
                                    " GROUP BY ao.idEmpresa, ao.idArea, ec.idCategoriaRiesgo, cr.descripcionCategoria"

            Dim categoriaRiesgo As New DsCategoriaRiesgo
            Dim ds As New DataSet()

            ' Two elements (indexes 0 and 1), one for each placeholder, @idEmpresa and @idArea.
            Dim parametros(1) As CmdParameter


            parametros(0) = New CmdParameter("@idEmpresa", idEmpresa)
            parametros(1) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(ds, comando, CommandType.Text, parametros)
            ' Merged into the typed category-risk table by column name, like the per-area result.
            categoriaRiesgo.TblCategoriaRiesgo.Merge(ds.Tables(0))
            Return categoriaRiesgo
        End Function

        ''' <summary>
        ''' Filters by area and category but takes no company; the company is fixed by the join
        ''' condition ao.idEmpresa = cr.idEmpresa, so the category has to belong to the area's
        ''' company for rows to come back.
        ''' </summary>
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, ByVal idArea As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza Implements IDaoConsolidadoRIGeneralArea.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas
            Dim db As IDataBase = CType(ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            ' DISTINCT folds together the duplicate rows produced by the join fan-out, but a
            ' threat still appears once for each distinct study or inherent-risk value. Ordering
            ' by threat and then value descending puts each threat's highest value first, e.g.
            ' threat 7 with values 9 and 4 gives 9 before 4.
            Dim comando As String = "SELECT distinct " & _
                                                "a.idEmpresa, " & _
                                                "a.idAmenaza, " & _
                                                "ea.idEstudio, " & _
                                                "ao.idArea, " & _
                                                "ao.nombreArea, " & _
                                                "cr.idCategoriaRiesgo, " & _
                                                "cr.descripcionCategoria, " & _
                                                " a.descripcionAmenaza, " & _
                                                "ri.valorRiesgoInherente" & _
                                    " FROM " & _
                                                " AreaOrganizacional ao, " & _
                                                "EstudioArea ea, " & _
                                                "EstudioAmenazaArea eaa, " & _
                                                "EstudioAmenaza eam, " & _
                                                "Amenaza a, " & _
                                                "RiesgoAmenaza ra , " & _
                                                "RiesgoAmenazaEstudio rae, " & _
                                                "EstudioCategoria ec, " & _
                                                "CategoriaRiesgo cr, " & _
                                                "RiesgoInherente ri, " & _
                                                "RiesgoInherenteEmpresa rie" & _
                                    " WHERE" & _
                                        "(ao.idArea = @idArea)" & _
                                        " AND cr.idCategoriaRiesgo=@idCategoria" & _
                                        " AND  ao.idEmpresa  = cr.idEmpresa" & _
                                         " AND ao.idArea  = ea.idArea" & _
                                        " AND ea.idEstudioArea  = eaa.idEstudioArea" & _
                                        " AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza" & _
                                        " AND eam.idAmenaza  = a.idAmenaza" & _
                                        " AND a.idAmenaza  = ra.idAmenaza" & _
                                        " AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza" & _
                                        " AND rae.idEstudioCategoria = ec.idEstudioCategoria" & _
                                        " AND ec.idEstudio = ea.idEstudio" & _
                                        " AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
                                        " AND cr.idEmpresa = ao.idEmpresa" & _
                                        " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                                        " AND ri.idRiesgo  = rie.idRiesgo" & _
                                        " AND rie.idEmpresa = ao.idEmpresa" & _
                                        " ORDER BY a.idAmenaza,ri.valorRiesgoInherente DESC"

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet()

            ' Two elements, filled in the order @idCategoria and then @idArea.
            Dim parametros(1) As CmdParameter


            parametros(0) = New CmdParameter("@idCategoria", idCategoria)
            parametros(1) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(ds, comando, CommandType.Text, parametros)
            ' Merged into the typed study-threat table; the caller receives one row per distinct
            ' threat, study and value combination rather than per threat.
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

        ''' <summary>
        ''' Lists every threat tied to an area across all of its categories, adding the risk level
        ''' and its colour from NivelRiesgo through ri.idNivel. There is no company parameter; the
        ''' company is tied through cr.idEmpresa = ao.idEmpresa and rie.idEmpresa = eam.idEmpresa.
        ''' </summary>
        Public Function ConsultarAmenazasAsociadasAunAreaPorIdArea(ByVal idArea As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza Implements IDaoConsolidadoRIGeneralArea.ConsultarAmenazasAsociadasAunAreaPorIdArea
            Dim db As IDataBase = CType(ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Without DISTINCT or GROUP BY, each join combination becomes its own row, so one
            ' threat can repeat when it has several studies, risks or categories. The
            ' inherent-risk value is returned under the alias riesgoInherente. Sorting by that
            ' value descending puts the highest-risk rows first.
            Dim comando As String = "SELECT " & _
                                        "a.idAmenaza, " & _
                                        "eam.idAmenaza, " & _
                                        "a.idAmenaza," & _
                                        "a.descripcionAmenaza, " & _
                                        "ri.valorRiesgoInherente AS  riesgoInherente, " & _
                                        "nr.idNivel, " & _
                                        "nr.colorNivel, " & _
                                        "eam.idRango" & _
                                     " FROM " & _
                                        " AreaOrganizacional ao, " & _
                                        "EstudioArea ea, " & _
                                        "EstudioAmenazaArea eaa, " & _
                                        "EstudioAmenaza eam, " & _
                                        "Amenaza a, " & _
                                        "RiesgoAmenaza ra , " & _
                                        "RiesgoAmenazaEstudio rae, " & _
                                        "EstudioCategoria ec, " & _
                                        "CategoriaRiesgo cr, " & _
                                        "RiesgoInherente ri, " & _
                                        "RiesgoInherenteEmpresa rie," & _
                                        "NivelRiesgo nr" & _
                                     " WHERE" & _
                                             "(ao.idArea = @idArea)" & _
                                             " AND ao.idEmpresa  = cr.idEmpresa" & _
                                             " AND ao.idArea  = ea.idArea " & _
                                             " AND ea.idEstudioArea  = eaa.idEstudioArea" & _
                                             " AND eaa.idEstudioAmenaza  = eam.idEstudioAmenaza" & _
                                             " AND eam.idAmenaza  = a.idAmenaza" & _
                                             " AND a.idAmenaza  = ra.idAmenaza" & _
                                             " AND ra.idRiesgoAmenaza = rae.idRiesgoAmenaza" & _
                                             " AND rae.idEstudioCategoria = ec.idEstudioCategoria" & _
                                             " AND ec.idEstudio = ea.idEstudio" & _
                                             " AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo" & _
                                             " AND cr.idEmpresa = ao.idEmpresa" & _
                                             " AND eam.idRiesgoInherente = ri.idRiesgo" & _
                                             " AND ri.idRiesgo = rie.idRiesgo" & _
                                             " AND rie.idEmpresa = eam.idEmpresa" & _
                                             " AND ri.idNivel = nr.idNivel" & _
                                             " ORDER BY  ri.valorRiesgoInherente DESC "

            Dim estudioAmenaza As New DsEstudioAmenaza
            Dim ds As New DataSet()

            ' A single element for @idArea.
            Dim parametros(0) As CmdParameter


            parametros(0) = New CmdParameter("@idArea", idArea)
            db.ExecuteQuery(ds, comando, CommandType.Text, parametros)
            ' Merged into the same typed study-threat table as the category-level query. Columns
            ' such as idNivel, colorNivel, idRango and riesgoInherente are matched by name, or
            ' added if the typed table lacks them.
            estudioAmenaza.TblEstudioAmenaza.Merge(ds.Tables(0))
            Return estudioAmenaza
        End Function

    End Class
End Namespace
