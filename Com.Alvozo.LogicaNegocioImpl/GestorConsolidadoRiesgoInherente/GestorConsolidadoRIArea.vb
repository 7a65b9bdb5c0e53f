' Builds consolidated inherent-risk reports for organizational areas, either across the whole
' company or limited to one process type, by fetching aggregated rows from data-access objects
' obtained through LocalizadorAccesoDatos and then decorating or recounting them. Drill-down
' queries go from area to category to threat. Each step asks a consolidation DAO for rows, then
' looks up, per row, the company's inherent-risk entry for the row's numeric risk value to fill in
' its meaning and color. Profile and loss-range methods first reduce an area's threat list to one
' row per threat id, then count those rows per risk level or per loss range. The class keeps no
' state except its lazily created single instance, so results depend only on the arguments and on
' what the DAOs return.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl.GestorConsolidadoRiesgoInherente
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace GestorConsolidadoRiesgoInherente

    ''' <summary>
    ''' Callers reach this class only through getInstance, because the constructor is private. Every
    ''' method fetches its DAOs afresh on each call.
    ''' </summary>
    Public Class GestorConsolidadoRIArea

        ''' <summary>
        ''' Holds the one shared instance and stays Nothing until the first getInstance call.
        ''' </summary>
        Private Shared instance As GestorConsolidadoRIArea = Nothing

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call.
        ''' </summary>
        Public Shared Function getInstance() As GestorConsolidadoRIArea
            If IsNothing(instance) Then
                instance = New GestorConsolidadoRIArea
            End If

            Return instance
        End Function

        ''' <summary>
        ''' Returns the company-wide per-area consolidation. Each area row is filled in place with
        ''' the inherent-risk id, description and color that the company defines for the area's risk
        ''' value. Each row triggers one extra lookup, so a result with N areas costs N+1 DAO calls.
        ''' </summary>
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional
            Dim daoConsolidado As IDaoConsolidadoRIGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralArea)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim consolidadoRiesgoInherente As DsAreaOrganizacional

            consolidadoRiesgoInherente = daoConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa)

            ' The returned dataset is modified in place. Rows are changed but none are added or
            ' removed, so the loop does not alter the collection it walks.
            For Each area As DsAreaOrganizacional.TblAreaOrganizacionalRow In consolidadoRiesgoInherente.TblAreaOrganizacional.Rows
                ' CInt rounds a fractional risk value to the nearest integer before it is matched
                ' against the company's risk table, with halves going to the even number: 2.5
                ' becomes 2 and 3.5 becomes 4.
                Dim ri As DsRiesgoInherente = daoRI.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(CInt(area.valorRiesgoInherente), idEmpresa)
                ' Only the first matching risk row is used. The lookup must return at least one
                ' row, because indexing an empty table at 0 throws.
                area.idRiesgoInherenteEmpresa = ri.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
                area.significadoRiesgoInherente = ri.TblRiesgoInherente(0).descripcion
                area.colorNivel = ri.TblRiesgoInherente(0).colorNivel
            Next
            Return consolidadoRiesgoInherente
        End Function

        ''' <summary>
        ''' Applies the same decoration as the per-area method, but to the category rows of one
        ''' area. The risk lookup still uses the idEmpresa parameter for every row.
        ''' </summary>
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
            Dim daoConsolidado As IDaoConsolidadoRIGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralArea)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim consolidadoRiesgoInherente As DsCategoriaRiesgo

            consolidadoRiesgoInherente = daoConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(idArea, idEmpresa)

            For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In consolidadoRiesgoInherente.TblCategoriaRiesgo.Rows
                ' As in the per-area method, CInt rounds the category's risk value before the
                ' lookup.
                Dim ri As DsRiesgoInherente = daoRI.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(CInt(categoria.valorRiesgoInherente), idEmpresa)
                categoria.idRiesgoInherenteEmpresa = ri.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
                categoria.significadoRiesgoInherente = ri.TblRiesgoInherente(0).descripcion
                categoria.colorNivel = ri.TblRiesgoInherente(0).colorNivel
            Next

            Return consolidadoRiesgoInherente
        End Function

        ''' <summary>
        ''' Lists the threats of one category within one area, with their risk meaning and color.
        ''' Unlike the area and category methods, the company for each lookup comes from the threat
        ''' row's own idEmpresa, and idRiesgoInherenteEmpresa is not filled in.
        ''' </summary>
        Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, ByVal idArea As Integer) As DsEstudioAmenaza
            Dim daoConsolidado As IDaoConsolidadoRIGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralArea)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim amenazasConRiesgo As DsEstudioAmenaza

            amenazasConRiesgo = daoConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria, idArea)
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasConRiesgo.TblEstudioAmenaza
                Dim ri As DsRiesgoInherente = daoRI.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(amenaza.valorRiesgoInherente, amenaza.idEmpresa)
                amenaza.significadoRiesgoInherente = ri.TblRiesgoInherente(0).descripcion
                amenaza.colorNivel = ri.TblRiesgoInherente(0).colorNivel
            Next
            Return amenazasConRiesgo
        End Function

        ''' <summary>
        ''' Reduces a threat list to one row per idAmenaza, keeping the first occurrence and its
        ''' description. The risk value and risk description come from the first row of a separate
        ''' DAO query for that threat in the given category and area. The output is a new dataset,
        ''' and the input is left unchanged.
        ''' </summary>
        Private Function ObtenerAmenazasConPeorCasodeRiesgoInherenteSinRepetir(ByVal amenazas As DsEstudioAmenaza, ByVal idCategoria As Integer, ByVal idArea As Integer) As DsEstudioAmenaza
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim valoresRiAmenaza As DsEstudioAmenaza
            Dim amenazasMasRepetidas As New DsEstudioAmenaza
            Dim total As Integer
            Dim idAmenaza As Integer
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
                idAmenaza = amenaza.idAmenaza
                ' The DAO query below runs once for every input row, including duplicates that
                ' will be skipped, so the number of calls equals the number of input rows.
                Dim PuedeAgregarse As Boolean = False
                'VALOR DE RI EN EL RESTO DE CAT PARA DETERMINAR EL PEOR CASO
                valoresRiAmenaza = daoRI.ConsultarValoresDeRIDeAmenazaAsociadaAUnaCategoriaYUnAreaEnEmpresa(idAmenaza, idCategoria, idArea)
                'COMPROBAR QUE NO SE AGREGUE LA MISMA AMENAZA MAS DE UNA VEZ
                If amenazasMasRepetidas.TblEstudioAmenaza.Count > 0 Then
                    ' Scans the rows already kept, which with n input rows means up to n*(n-1)/2
                    ' comparisons. A True flag here means the id is already present, so the row is
                    ' skipped.
                    For Each am As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasMasRepetidas.TblEstudioAmenaza
                        If am.idAmenaza = idAmenaza Then
                            PuedeAgregarse = True
                            Exit For
                        End If
                    Next
                End If
                If Not PuedeAgregarse Then
                    ' The new row is appended empty and then filled through Item(total). total
                    ' equals the number of rows already added to this fresh table, so Item(total)
                    ' is always the row just appended.
                    amenazasMasRepetidas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasMasRepetidas.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).idAmenaza = amenaza.idAmenaza
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).descripcionAmenaza = amenaza.descripcionAmenaza
                    ' Item(0) assumes the per-threat query returned at least one row. For example,
                    ' if threat 7 appears in input rows 1 and 4, only row 1 is copied, and the
                    ' query made for row 4 is discarded.
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).riesgoInherente = valoresRiAmenaza.TblEstudioAmenaza.Item(0).riesgoInherente
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).descripcionRiesgoInherente = valoresRiAmenaza.TblEstudioAmenaza.Item(0).descripcionRiesgoInherente
                    total = total + 1
                End If
            Next
            Return amenazasMasRepetidas
        End Function

        ''' <summary>
        ''' Returns the per-area consolidation limited to one process type, decorated the same way
        ''' as the company-wide version. Here the risk value is passed to the lookup without an
        ''' explicit CInt.
        ''' </summary>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsAreaOrganizacional
            Dim daoConsolidadoTipoProceso As IDaoConsolidadoRITipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoArea)
            Dim consolidadoTipoProceso As DsAreaOrganizacional
            consolidadoTipoProceso = daoConsolidadoTipoProceso.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(idTipoProceso, idEmpresa)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim ri As DsRiesgoInherente
            For Each area As DsAreaOrganizacional.TblAreaOrganizacionalRow In consolidadoTipoProceso.TblAreaOrganizacional
                ' The lookup must return at least one row for each area, as in the company-wide
                ' method, or index 0 throws.
                ri = daoRI.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(area.valorRiesgoInherente, idEmpresa)
                area.idRiesgoInherenteEmpresa = ri.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
                area.significadoRiesgoInherente = ri.TblRiesgoInherente(0).descripcion
                area.colorNivel = ri.TblRiesgoInherente(0).colorNivel
            Next
            Return consolidadoTipoProceso
        End Function

        ''' <summary>
        ''' Category drill-down for one area under one process type. Each category row gets the
        ''' company's risk id, description and color for its risk value.
        ''' </summary>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer, ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsCategoriaRiesgo
            Dim daoConsolidadoTipoProceso As IDaoConsolidadoRITipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoArea)
            Dim consolidadoTipoProceso As DsCategoriaRiesgo
            consolidadoTipoProceso = daoConsolidadoTipoProceso.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(idArea, idTipoProceso, idEmpresa)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim ri As DsRiesgoInherente
            For Each categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow In consolidadoTipoProceso.TblCategoriaRiesgo
                ri = daoRI.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(categoria.valorRiesgoInherente, idEmpresa)
                categoria.idRiesgoInherenteEmpresa = ri.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
                categoria.significadoRiesgoInherente = ri.TblRiesgoInherente(0).descripcion
                categoria.colorNivel = ri.TblRiesgoInherente(0).colorNivel
            Next
            Return consolidadoTipoProceso
        End Function

        ''' <summary>
        ''' Threat drill-down under a process type. As in the company-wide threat method, the
        ''' company for each lookup comes from the row's idEmpresa, and only the description and
        ''' color are set.
        ''' </summary>
        Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(ByVal idCategoria As Integer, ByVal idArea As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza
            Dim daoConsolidado As IDaoConsolidadoRITipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoArea)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim amenazasConRiesgo As DsEstudioAmenaza
            amenazasConRiesgo = daoConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria, idArea, idTipoProceso)
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasConRiesgo.TblEstudioAmenaza
                Dim ri As DsRiesgoInherente = daoRI.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(amenaza.valorRiesgoInherente, amenaza.idEmpresa)
                amenaza.significadoRiesgoInherente = ri.TblRiesgoInherente(0).descripcion
                amenaza.colorNivel = ri.TblRiesgoInherente(0).colorNivel
            Next
            Return amenazasConRiesgo
        End Function

        ''' <summary>
        ''' Builds the risk profile from the raw per-area consolidation rows, without first
        ''' decorating them with risk meaning. The profile reads only idArea, nombreArea and
        ''' TotalAmenazas from each area.
        ''' </summary>
        Public Function ConsultarPerfilDeRiesgoInherenteGeneralPorArea(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
            Dim daoConsolidadoGeneralArea As IDaoConsolidadoRIGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralArea)
            Dim areas As DsAreaOrganizacional = daoConsolidadoGeneralArea.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(idEmpresa)
            Dim amenazasPorArea As DsRangoPeridaPerfil = ObtenerPerfilRiesgoDeAmenazasAsociadasAAreas(areas)
            Return amenazasPorArea
        End Function

        ''' <summary>
        ''' Produces one profile row per input area, in input order, holding the counts of distinct
        ''' threats at levels 1 through 4.
        ''' </summary>
        Public Function ObtenerPerfilRiesgoDeAmenazasAsociadasAAreas(ByVal areas As DsAreaOrganizacional) As DsRangoPeridaPerfil
            Dim daoConsolidadoGeneralArea As IDaoConsolidadoRIGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralArea)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim amenazasPorArea As DsEstudioAmenaza
            Dim perfil As New DsRangoPeridaPerfil
            Dim i As Integer
            For Each area As DsAreaOrganizacional.TblAreaOrganizacionalRow In areas.TblAreaOrganizacional
                ' The counters restart for every area, so each profile row holds only that area's
                ' counts.
                Dim muyalto = 0
                Dim alto = 0
                Dim acetable As Integer = 0
                Dim grave = 0
                ' This query is keyed only by idArea, so it returns every threat linked to the
                ' area, regardless of process type.
                amenazasPorArea = daoConsolidadoGeneralArea.ConsultarAmenazasAsociadasAunAreaPorIdArea(area.idArea)
                ' Duplicates are removed before counting. A threat linked to the area several
                ' times is counted once, at the level of its first row.
                amenazasPorArea = ObtenerAmenazasAsociadasAunAreaConPeorCasodeRiesgoInherenteSinRepetir(amenazasPorArea)
                For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasPorArea.TblEstudioAmenaza
                    ' Levels outside 1 to 4 match no case and are not counted. Example: distinct
                    ' threats at levels 1, 1, 3 and 5 give muyalto 2, alto 0, acetable 1 and grave
                    ' 0.
                    Select Case amenaza.idNivel
                        Case 1
                            muyalto += 1
                        Case 2
                            alto += 1
                        Case 3
                            acetable += 1
                        Case 4
                            grave += 1
                    End Select
                Next
                ' Uses the same append-then-fill pattern as above: i counts the rows added so far,
                ' so Item(i) is the new row.
                perfil.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(perfil.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                perfil.TblRangoPerdidaPerfil.Item(i).idArea = area.idArea
                perfil.TblRangoPerdidaPerfil.Item(i).nombreArea = area.nombreArea
                ' totalAmenazas is copied from the area row rather than computed from the
                ' counters, so it need not equal their sum.
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazas = area.TotalAmenazas
                ' Each count sits next to the fixed level id it was counted for, 1 through 4,
                ' matching the Select Case above.
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelMa = 1
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasMuyAlto = muyalto
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelAl = 2
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasAlto = alto
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelAc = 3
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasAceptable = acetable
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelGr = 4
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasGrave = grave
                i = i + 1
            Next
            Return perfil
        End Function

        ''' <summary>
        ''' Keeps the first row for each idAmenaza and copies six of its columns into a new dataset:
        ''' id, description, risk value, level, color and loss range. Unlike the category-based
        ''' variant, it makes no extra DAO query. Example: ids 3, 5, 3 with levels 1, 2, 4 give two
        ''' rows, threat 3 at level 1 and threat 5 at level 2.
        ''' </summary>
        Private Function ObtenerAmenazasAsociadasAunAreaConPeorCasodeRiesgoInherenteSinRepetir(ByVal amenazas As DsEstudioAmenaza) As DsEstudioAmenaza
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim amenazasMasRepetidas As New DsEstudioAmenaza
            Dim total As Integer
            Dim idAmenaza As Integer
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
                idAmenaza = amenaza.idAmenaza
                Dim PuedeAgregarse As Boolean = False
                'COMPROBAR QUE NO SE AGREGUE LA MISMA AMENAZA MAS DE UNA VEZ
                If amenazasMasRepetidas.TblEstudioAmenaza.Count > 0 Then
                    For Each am As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasMasRepetidas.TblEstudioAmenaza
                        If am.idAmenaza = idAmenaza Then
                            PuedeAgregarse = True
                            Exit For
                        End If
                    Next
                End If
                If Not PuedeAgregarse Then
                    ' total tracks the rows added, so Item(total) addresses the row just appended
                    ' to the initially empty table.
                    amenazasMasRepetidas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasMasRepetidas.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).idAmenaza = amenaza.idAmenaza
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).descripcionAmenaza = amenaza.descripcionAmenaza
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).riesgoInherente = amenaza.riesgoInherente
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).idNivel = amenaza.idNivel
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).colorNivel = amenaza.colorNivel
                    amenazasMasRepetidas.TblEstudioAmenaza.Item(total).idRango = amenaza.idRango
                    ' total is incremented only when a row is added, which keeps it in step with
                    ' the table's row count.
                    total = total + 1
                End If
            Next
            Return amenazasMasRepetidas
        End Function


        ''' <summary>
        ''' Process-type profile: takes the area list from the process-type consolidation and passes
        ''' the same idTipoProceso on to the counting.
        ''' </summary>
        Public Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer) As DsRangoPeridaPerfil
            Dim daoAmenazasPorAreaConRi As IDaoConsolidadoRITipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoArea)
            ' The raw process-type area rows are used here, without the risk decoration done by
            ' ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea.
            Dim areas As DsAreaOrganizacional = daoAmenazasPorAreaConRi.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(idTipoProceso, idEmpresa)
            Dim amenazasPorArea As DsRangoPeridaPerfil = ObtenerPerfilRiesgoDeAmenazasAsociadasAAreasYTipoProceso(areas, idTipoProceso)
            Return amenazasPorArea
        End Function

        ''' <summary>
        ''' Counts the same way as the company-wide profile, but each area's threats come from the
        ''' process-type query. The If chain behaves like the Select Case there, so levels other
        ''' than 1 to 4 are ignored.
        ''' </summary>
        Public Function ObtenerPerfilRiesgoDeAmenazasAsociadasAAreasYTipoProceso(ByVal areas As DsAreaOrganizacional, ByVal idTipoProceso As Integer) As DsRangoPeridaPerfil
            Dim daoAmenazasPorAreaConRi As IDaoConsolidadoRITipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoArea)
            Dim daoRI As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
            Dim amenazasPorArea As DsEstudioAmenaza
            Dim perfil As New DsRangoPeridaPerfil
            Dim i As Integer
            For Each area As DsAreaOrganizacional.TblAreaOrganizacionalRow In areas.TblAreaOrganizacional
                Dim AreaNivelriesgoMuyAlto As Integer = 0
                Dim AreaNivelriesgoAlto As Integer = 0
                Dim AreaNivelriesgoAceptable As Integer = 0
                Dim AreaNivelriesgoGrave As Integer = 0


                ' Threats are fetched per area and process type. An area with no threats under
                ' this process type yields a row with all four counts at 0.
                amenazasPorArea = daoAmenazasPorAreaConRi.ConsultarAmenazasAsociadasAunAreaPorIdAreaYPorIdTipoProceso(area.idArea, idTipoProceso)
                amenazasPorArea = ObtenerAmenazasAsociadasAunAreaConPeorCasodeRiesgoInherenteSinRepetir(amenazasPorArea)
                For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasPorArea.TblEstudioAmenaza
                    If amenaza.idNivel = 1 Then
                        AreaNivelriesgoMuyAlto += 1
                    ElseIf amenaza.idNivel = 2 Then
                        AreaNivelriesgoAlto += 1
                    ElseIf amenaza.idNivel = 3 Then
                        AreaNivelriesgoAceptable += 1
                    ElseIf amenaza.idNivel = 4 Then
                        AreaNivelriesgoGrave += 1
                    End If
                Next
                ' i counts the areas processed, so Item(i) is the row appended for the current
                ' area.
                perfil.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(perfil.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                perfil.TblRangoPerdidaPerfil.Item(i).idArea = area.idArea
                perfil.TblRangoPerdidaPerfil.Item(i).nombreArea = area.nombreArea
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazas = area.TotalAmenazas
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelMa = 1
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasMuyAlto = AreaNivelriesgoMuyAlto
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelAl = 2
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasAlto = AreaNivelriesgoAlto
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelAc = 3
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasAceptable = AreaNivelriesgoAceptable
                perfil.TblRangoPerdidaPerfil.Item(i).idNivelGr = 4
                perfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasGrave = AreaNivelriesgoGrave
                i = i + 1

            Next
            Return perfil
        End Function

        ''' <summary>
        ''' Builds a loss-range histogram for one area and risk level. There is one output row per
        ''' Final loss range configured for the area's company, each holding how many distinct
        ''' threats at that level fall in that range.
        ''' </summary>
        Public Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea(ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
            Dim daoArea As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Dim areas As DsAreaOrganizacional = daoArea.ConsultarAreaOrganizacionalPoridArea(idArea)
            ' The company is read from the area record, so idArea must match an existing area, or
            ' indexing row 0 throws.
            Dim idEmpresa As Integer = areas.TblAreaOrganizacional.Item(0).idEmpresa
            ' Passing 0 as idTipoProceso selects the company-wide threat query.
            Dim amenazas As DsEstudioAmenaza = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorArea(idArea, idNivel, 0)
            Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
            Dim rangosPerdida As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresa(idEmpresa, Enumeracion.EnumTipoRangoPerdida.Final)
            Dim rangosPerdidaEstudio As DsRangoPerdidaEstudio = New DsRangoPerdidaEstudio
            Dim count As Integer
            ' Every range gets a row, even with zero matches, and threats whose idRango matches
            ' none of the ranges are not counted anywhere. Example: ranges 10 and 20 with threats
            ' whose idRango values are 10, 10 and 30 give counts 2 and 0.
            For Each rango As DsRangoPerdida.TblRangoPerdidaRow In rangosPerdida.TblRangoPerdida
                Dim itemCount As Integer = 0
                For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza
                    If amenaza.idRango = rango.idRango Then
                        itemCount = itemCount + 1
                    End If
                Next
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(rangosPerdidaEstudio.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idRango = rango.idRango
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).valorInicial = rango.valorInicial
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).valorFinal = rango.valorFinal
                ' This count is of distinct threats at idNivel in this range, because amenazas is
                ' already deduplicated and filtered by level.
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).totalAmenazasPorNivel = itemCount
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idNivel = idNivel
                ' idEstudio and idCategoriaRiesgo are fixed at 0, so these rows carry only area,
                ' level and range.
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idEstudio = 0
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idArea = idArea
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idCategoriaRiesgo = 0
                count += 1
            Next
            Return rangosPerdidaEstudio
        End Function

        ''' <summary>
        ''' Returns the distinct threats of an area whose level equals idNivel. An idTipoProceso of
        ''' 0 uses the company-wide query, and any other value, including negatives, uses the
        ''' process-type query. The result is a fresh dataset with six copied columns, or an empty
        ''' one when no threat has that level.
        ''' </summary>
        Public Function ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorArea(ByVal idArea As Integer, ByVal idNivel As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza
            Dim amenazas As DsEstudioAmenaza
            Dim amenazasSinRepetir As DsEstudioAmenaza
            Dim daoConsolidadoRiesgoInherenteGeneralArea As IDaoConsolidadoRIGeneralArea
            Dim daoConsolidadoRiesgoInherenteTipoProcesoArea As IDaoConsolidadoRITipoProcesoArea
            If idTipoProceso <> 0 Then
                daoConsolidadoRiesgoInherenteTipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoArea)
                amenazas = daoConsolidadoRiesgoInherenteTipoProcesoArea.ConsultarAmenazasAsociadasAunAreaPorIdAreaYPorIdTipoProceso(idArea, idTipoProceso)
            Else
                daoConsolidadoRiesgoInherenteGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralArea)
                amenazas = daoConsolidadoRiesgoInherenteGeneralArea.ConsultarAmenazasAsociadasAunAreaPorIdArea(idArea)
            End If
            ' Deduplicating before filtering means a threat's level is the one on its first row.
            ' If only a later row for the same threat has idNivel, the threat is still excluded.
            amenazasSinRepetir = ObtenerAmenazasAsociadasAunAreaConPeorCasodeRiesgoInherenteSinRepetir(amenazas)
            Dim amenazasConNivel As New DsEstudioAmenaza
            Dim i As Integer
            For Each riAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasSinRepetir.TblEstudioAmenaza
                If riAmenaza.idNivel = idNivel Then
                    ' i counts only matching rows, so Item(i) stays on the appended row even when
                    ' other rows are skipped.
                    amenazasConNivel.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasConNivel.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    amenazasConNivel.TblEstudioAmenaza.Item(i).idAmenaza = riAmenaza.idAmenaza
                    amenazasConNivel.TblEstudioAmenaza.Item(i).descripcionAmenaza = riAmenaza.descripcionAmenaza
                    amenazasConNivel.TblEstudioAmenaza.Item(i).riesgoInherente = riAmenaza.riesgoInherente
                    amenazasConNivel.TblEstudioAmenaza.Item(i).idNivel = riAmenaza.idNivel
                    amenazasConNivel.TblEstudioAmenaza.Item(i).colorNivel = riAmenaza.colorNivel
                    amenazasConNivel.TblEstudioAmenaza.Item(i).idRango = riAmenaza.idRango
                    i = i + 1
                End If
            Next
            Return amenazasConNivel
        End Function

        ''' <summary>
        ''' Builds the same histogram as ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea, but
        ''' with threats filtered by idTipoProceso. Passing 0 gives the company-wide result.
        ''' </summary>
        Public Function ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteArea(ByVal idArea As Integer, ByVal idNivel As Integer, ByVal idTipoProceso As Integer) As DsRangoPerdidaEstudio
            Dim daoArea As IDaoAreaOrganizacional = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaOrganizacional)
            Dim areas As DsAreaOrganizacional = daoArea.ConsultarAreaOrganizacionalPoridArea(idArea)
            Dim idEmpresa As Integer = areas.TblAreaOrganizacional.Item(0).idEmpresa
            Dim amenazas As DsEstudioAmenaza = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorArea(idArea, idNivel, idTipoProceso)
            Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
            ' Only ranges of type Final are used, and their order in the result follows the order
            ' the DAO returns.
            Dim rangosPerdida As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresa(idEmpresa, Enumeracion.EnumTipoRangoPerdida.Final)
            Dim rangosPerdidaEstudio As DsRangoPerdidaEstudio = New DsRangoPerdidaEstudio
            Dim count As Integer
            For Each rango As DsRangoPerdida.TblRangoPerdidaRow In rangosPerdida.TblRangoPerdida
                Dim itemCount As Integer = 0
                For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza
                    If amenaza.idRango = rango.idRango Then
                        itemCount = itemCount + 1
                    End If
                Next
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(rangosPerdidaEstudio.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idRango = rango.idRango
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).valorInicial = rango.valorInicial
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).valorFinal = rango.valorFinal
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).totalAmenazasPorNivel = itemCount
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idNivel = idNivel
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idEstudio = 0
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idArea = idArea
                rangosPerdidaEstudio.TblRangoPerdidaEstudio.Item(count).idCategoriaRiesgo = 0
                count += 1
            Next
            Return rangosPerdidaEstudio
        End Function

        ''' <summary>
        ''' Lists the distinct threats of an area at one level that fall in one loss range, which is
        ''' the detail behind a single cell of ConsultarRangosDePerdidaPorNivelRiesgoInherenteArea.
        ''' Given unchanged data, the row count here equals that cell's totalAmenazasPorNivel for
        ''' the same area, level and range.
        ''' </summary>
        Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYArea(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idArea As Integer) As DsEstudioAmenaza
            Dim amenazas As DsEstudioAmenaza = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorArea(idArea, idNivel, 0)
            Dim amenazasArea As New DsEstudioAmenaza
            Dim i As Integer
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza
                ' The threats are already distinct and at idNivel, so only the range test remains,
                ' and matching rows are copied with six columns into a new dataset.
                If amenaza.idRango = idRango Then
                    amenazasArea.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasArea.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    amenazasArea.TblEstudioAmenaza.Item(i).idAmenaza = amenaza.idAmenaza
                    amenazasArea.TblEstudioAmenaza.Item(i).descripcionAmenaza = amenaza.descripcionAmenaza
                    amenazasArea.TblEstudioAmenaza.Item(i).riesgoInherente = amenaza.riesgoInherente
                    amenazasArea.TblEstudioAmenaza.Item(i).idNivel = amenaza.idNivel
                    amenazasArea.TblEstudioAmenaza.Item(i).colorNivel = amenaza.colorNivel
                    amenazasArea.TblEstudioAmenaza.Item(i).idRango = amenaza.idRango
                    i = i + 1
                End If
            Next
            Return amenazasArea
        End Function


        ''' <summary>
        ''' Process-type counterpart of the previous method. With idTipoProceso 0 it returns the
        ''' same rows as the company-wide version.
        ''' </summary>
        Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYAreaYTipoProceso(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idArea As Integer, ByVal idTipoProceso As Integer) As DsEstudioAmenaza
            Dim amenazas As DsEstudioAmenaza = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorArea(idArea, idNivel, idTipoProceso)
            Dim amenazasArea As New DsEstudioAmenaza
            Dim i As Integer
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza
                ' Filters only by range, because
                ' ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorArea already removed
                ' duplicates and other levels.
                If amenaza.idRango = idRango Then
                    amenazasArea.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasArea.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    amenazasArea.TblEstudioAmenaza.Item(i).idAmenaza = amenaza.idAmenaza
                    amenazasArea.TblEstudioAmenaza.Item(i).descripcionAmenaza = amenaza.descripcionAmenaza
                    amenazasArea.TblEstudioAmenaza.Item(i).riesgoInherente = amenaza.riesgoInherente
                    amenazasArea.TblEstudioAmenaza.Item(i).idNivel = amenaza.idNivel
                    amenazasArea.TblEstudioAmenaza.Item(i).colorNivel = amenaza.colorNivel
                    amenazasArea.TblEstudioAmenaza.Item(i).idRango = amenaza.idRango
                    i = i + 1
                End If
            Next
            Return amenazasArea
        End Function
    End Class
End Namespace
