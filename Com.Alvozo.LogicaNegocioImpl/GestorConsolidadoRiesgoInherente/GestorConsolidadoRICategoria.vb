' Builds consolidated inherent-risk views of a company's risk categories, either over all
' processes or over one process type, from typed datasets returned by DAOs obtained through
' LocalizadorAccesoDatos. The listing methods fetch consolidated rows and then enrich each row
' with the level id, description and color that match its inherent-risk value and company. The
' profile methods take each category's associated threats, reduce them to one row per idAmenaza,
' and count them by level 1 to 4. The loss-range methods filter those same reduced threats by
' level and count them per final loss range of the company, and the threat-by-range methods return
' the rows behind one of those counts. Only the singleton field is shared, so the calls need no
' particular order.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoInherente
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR


Namespace GestorConsolidadoRiesgoInherente
Public Class GestorConsolidadoRICategoria
    ''' <summary>
    ''' Holds the single instance handed out by getInstance; it stays Nothing until the first call.
    ''' </summary>
    Private Shared instance As GestorConsolidadoRICategoria = Nothing

    ''' <summary>
    ''' Private so that instances can only be obtained through getInstance.
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <summary>
    ''' Creates the instance lazily on the first call and returns that same object on every later
    ''' call.
    ''' </summary>
    Public Shared Function getInstance() As GestorConsolidadoRICategoria
        If IsNothing(instance) Then
            instance = New GestorConsolidadoRICategoria()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Returns the company's consolidated rows per risk category, with each row's inherent-risk
    ''' value resolved to its level data. The dataset from the DAO is changed in place and returned,
    ''' so the caller receives the DAO's own object.
    ''' </summary>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(idEmpresa As Integer) As DsCategoriaRiesgo
        Dim daoConsolidadoRIGeneralCategoria As IDaoConsolidadoRIGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralCategoria)
        Dim consolidadoRIGeneralCategoria As DsCategoriaRiesgo = daoConsolidadoRIGeneralCategoria.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(idEmpresa)

        Dim daoRiesgoInherente As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim riesgoInherenteEmpresa As DsRiesgoInherente

        ' Each row makes one DAO call, so the number of lookups grows with the number of
        ' categories.
        For Each fila As DsCategoriaRiesgo.TblCategoriaRiesgoRow In consolidadoRIGeneralCategoria.TblCategoriaRiesgo.Rows
            ' The lookup is keyed by the row's own valorRiesgoInherente and idEmpresa, not by the
            ' idEmpresa argument, so every row is resolved against the company stored in that row.
            riesgoInherenteEmpresa = daoRiesgoInherente.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(fila.valorRiesgoInherente, fila.idEmpresa)
            ' Only the first matching level row is used. If the lookup returns no rows, indexing
            ' (0) raises an exception and the method ends without returning anything.
            fila.idRiesgoInherenteEmpresa = riesgoInherenteEmpresa.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
            fila.significadoRiesgoInherente = riesgoInherenteEmpresa.TblRiesgoInherente(0).descripcion
            fila.colorNivel = riesgoInherenteEmpresa.TblRiesgoInherente(0).colorNivel
        Next

        Return consolidadoRIGeneralCategoria
    End Function

    ''' <summary>
    ''' Same enrichment as the per-category listing, applied to the study rows (TblEstudio) of one
    ''' category. The method takes only the category id, so any company scoping comes from the DAO
    ''' query and the idEmpresa stored in each row.
    ''' </summary>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo As Integer) As DsEstudio
        Dim daoConsolidadoRIGeneralCategoria As IDaoConsolidadoRIGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralCategoria)
        Dim consolidadoRIGeneralCategoria As DsEstudio = daoConsolidadoRIGeneralCategoria.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo)

        Dim daoRiesgoInherente As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim riesgoInherenteEmpresa As DsRiesgoInherente

        For Each fila As DsEstudio.TblEstudioRow In consolidadoRIGeneralCategoria.TblEstudio.Rows
            riesgoInherenteEmpresa = daoRiesgoInherente.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(fila.valorRiesgoInherente, fila.idEmpresa)
            fila.idRiesgoInherenteEmpresa = riesgoInherenteEmpresa.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
            fila.significadoRiesgoInherente = riesgoInherenteEmpresa.TblRiesgoInherente(0).descripcion
            fila.colorNivel = riesgoInherenteEmpresa.TblRiesgoInherente(0).colorNivel
        Next

        Return consolidadoRIGeneralCategoria
    End Function


    ''' <summary>
    ''' Returns the threat rows of one study within one category. Unlike the other listings, the
    ''' lookup key is the riesgoInherente column, and only the description and color are filled in;
    ''' idRiesgoInherenteEmpresa is left as the DAO returned it.
    ''' </summary>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(idEstudio As Integer, idCategoriaRiesgo As Integer) As DsEstudioAmenaza
        Dim daoConsolidadoRIGeneralCategoria As IDaoConsolidadoRIGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralCategoria)
        Dim daoRiesgoInherente As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)

        Dim consolidadoRIGeneralCategoria As DsEstudioAmenaza = daoConsolidadoRIGeneralCategoria.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProcesoYAmenazas(idEstudio, idCategoriaRiesgo)

        Dim riesgoInherenteEmpresa As DsRiesgoInherente
        For Each fila As DsEstudioAmenaza.TblEstudioAmenazaRow In consolidadoRIGeneralCategoria.TblEstudioAmenaza
            riesgoInherenteEmpresa = daoRiesgoInherente.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(fila.riesgoInherente, fila.idEmpresa)
            fila.significadoRiesgoInherente = riesgoInherenteEmpresa.TblRiesgoInherente(0).descripcion
            fila.colorNivel = riesgoInherenteEmpresa.TblRiesgoInherente(0).colorNivel
        Next
        Return consolidadoRIGeneralCategoria
    End Function

    ''' <summary>
    ''' Per-category listing restricted to one process type. It uses the process-type DAO but the
    ''' same per-row level enrichment as the general listing.
    ''' </summary>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(idTipoProceso As Integer, idEmpresa As Integer) As DsCategoriaRiesgo
        Dim daoConsolidadoRITipoProcesoCategoria As IDaoConsolidadoRITipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoCategoria)
        Dim consolidadoRITipoProcesoCategoria As DsCategoriaRiesgo = daoConsolidadoRITipoProcesoCategoria.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(idTipoProceso, idEmpresa)

        Dim daoRiesgoInherente As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim riesgoInherenteEmpresa As DsRiesgoInherente

        For Each fila As DsCategoriaRiesgo.TblCategoriaRiesgoRow In consolidadoRITipoProcesoCategoria.TblCategoriaRiesgo.Rows
            riesgoInherenteEmpresa = daoRiesgoInherente.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(fila.valorRiesgoInherente, fila.idEmpresa)
            fila.idRiesgoInherenteEmpresa = riesgoInherenteEmpresa.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
            fila.significadoRiesgoInherente = riesgoInherenteEmpresa.TblRiesgoInherente(0).descripcion
            fila.colorNivel = riesgoInherenteEmpresa.TblRiesgoInherente(0).colorNivel
        Next

        Return consolidadoRITipoProcesoCategoria
    End Function

    ''' <summary>
    ''' Study rows of one category restricted to a process type, enriched per row exactly like the
    ''' general study listing.
    ''' </summary>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo As Integer, idTipoProceso As Integer) As DsEstudio
        Dim daoConsolidadoRITipoProcesoCategoria As IDaoConsolidadoRITipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoCategoria)
        Dim consolidadoRITipoProcesoCategoria As DsEstudio = daoConsolidadoRITipoProcesoCategoria.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo, idTipoProceso)

        Dim daoRiesgoInherente As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim riesgoInherenteEmpresa As DsRiesgoInherente

        For Each fila As DsEstudio.TblEstudioRow In consolidadoRITipoProcesoCategoria.TblEstudio.Rows
            riesgoInherenteEmpresa = daoRiesgoInherente.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(fila.valorRiesgoInherente, fila.idEmpresa)
            fila.idRiesgoInherenteEmpresa = riesgoInherenteEmpresa.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
            fila.significadoRiesgoInherente = riesgoInherenteEmpresa.TblRiesgoInherente(0).descripcion
            fila.colorNivel = riesgoInherenteEmpresa.TblRiesgoInherente(0).colorNivel
        Next

        Return consolidadoRITipoProcesoCategoria
    End Function

    ''' <summary>
    ''' Builds the level profile for every category of the company. The category rows go to the
    ''' profile builder without level enrichment, because that builder reads only idCategoriaRiesgo,
    ''' descripcionCategoria and TotalAmenazas from them.
    ''' </summary>
    Public Function ConsultarPerfilDeRiesgoInherenteGeneralPorCategoria(idEmpresa As Integer) As DsRangoPeridaPerfil
        Dim daoConsolidadoRIGeneralCategoria As IDaoConsolidadoRIGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralCategoria)
        Dim consolidadoRIGeneralCategoria As DsCategoriaRiesgo = daoConsolidadoRIGeneralCategoria.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(idEmpresa)
        Dim rangosPerfil As DsRangoPeridaPerfil = ObtenerPerfilRiesgoDeAmenazasAsociadasACategorias(consolidadoRIGeneralCategoria)
        Return rangosPerfil
    End Function

    ''' <summary>
    ''' Produces one output row per input category, in input order. Each row carries the category's
    ''' distinct threats counted by idNivel, together with the fixed level ids 1 to 4 that sit
    ''' beside each count. An empty input gives an empty result.
    ''' </summary>
    Public Function ObtenerPerfilRiesgoDeAmenazasAsociadasACategorias(categorias As DsCategoriaRiesgo) As DsRangoPeridaPerfil
        Dim daoConsolidadoRIGeneralCategoria As IDaoConsolidadoRIGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralCategoria)
        Dim daoRiesgoInherente As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsRangoPerdidaPerfil As New DsRangoPeridaPerfil

        Dim indice As Integer
        ' The three counters declared As Object are first assigned a boxed 0 in the loop, so they
        ' hold whole numbers by the time they are written to the row.
        Dim totalMuyAlto, totalGrave, totalAlto As Object
        Dim totalAceptable As Integer

        For Each fila As DsCategoriaRiesgo.TblCategoriaRiesgoRow In categorias.TblCategoriaRiesgo.Rows
            ' Resetting here matters because the counters are declared outside the loop; without
            ' it, each category's counts would include those of the categories before it.
            totalMuyAlto = 0
            totalGrave = 0
            totalAlto = 0
            totalAceptable = 0
            ' Fetches the threats of this category across all processes. The general DAO takes
            ' only the category id.
            Dim amenazas As DsEstudioAmenaza = daoConsolidadoRIGeneralCategoria.ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(fila.idCategoriaRiesgo)
            ' Deduplicating first makes a threat that appears in several rows count once, at the
            ' idNivel of its first row.
            amenazas = ObtenerAmenazasConPeorCasodeRiesgoInherenteSinRepetir(amenazas)
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
                ' Level mapping: 1 Muy alto, 2 Alto, 3 Aceptable, 4 Grave. Threats with any other
                ' idNivel are counted nowhere. For example, levels 1, 4, 4, 7 give MuyAlto 1,
                ' Grave 2, and nothing for the 7.
                Select Case amenaza.idNivel
                    Case 1
                        totalMuyAlto = totalMuyAlto + 1
                    Case 2
                        totalAlto = totalAlto + 1
                    Case 3
                        totalAceptable = totalAceptable + 1
                    Case 4
                        totalGrave = totalGrave + 1
                End Select
            Next

            ' A new row is appended and then written through TblRangoPerdidaPerfil(indice). This
            ' works because the table starts empty and gains exactly one row per pass, so the row
            ' at indice is always the one just added.
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsRangoPerdidaPerfil.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow())
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idCategoriaRiesgo = fila.idCategoriaRiesgo
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).descripcionCategoria = fila.descripcionCategoria
            ' totalAmenazas is copied from the category row, not summed from the four counts, so
            ' it can differ from their total when threats repeat or have levels outside 1 to 4.
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazas = fila.TotalAmenazas
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelMa = 1
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasMuyAlto = totalMuyAlto
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelAl = 2
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasAlto = totalAlto
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelAc = 3
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasAceptable = totalAceptable
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelGr = 4
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasGrave = totalGrave
            indice = indice + 1
        Next

        Return dsRangoPerdidaPerfil

    End Function

    ''' <summary>
    ''' Returns a new dataset with one row per distinct idAmenaza, keeping the first row seen for
    ''' each id. Which occurrence survives therefore depends on the order the DAO returned the rows.
    ''' For example, rows with idAmenaza 7 (level 2), 3, 7 (level 1) and 5 produce 7 (level 2), 3
    ''' and 5. Only idAmenaza, descripcionAmenaza, riesgoInherente, idNivel, colorNivel and idRango
    ''' are copied; every other column of the result keeps the default of a new row.
    ''' </summary>
    Private Function ObtenerAmenazasConPeorCasodeRiesgoInherenteSinRepetir(amenazas As DsEstudioAmenaza) As DsEstudioAmenaza
        Dim dao As IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim amenazasResult As New DsEstudioAmenaza
        Dim indice As Integer
        ' For each input row, the result built so far is scanned linearly, so the work grows with
        ' the input size times the number of distinct threats.
        For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
            Dim idComparado As Integer = amenaza.idAmenaza
            Dim resultado As Boolean = False
            If amenazasResult.TblEstudioAmenaza.Count > 0 Then
                For Each amenazaComparar As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasResult.TblEstudioAmenaza.Rows
                    If amenazaComparar.idAmenaza = idComparado Then
                        resultado = True
                        Exit For
                    End If
                Next
            End If

            If resultado = False Then
                ' Rows are appended and then addressed by indice, which counts only the rows
                ' actually added and so always points at the new row.
                amenazasResult.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasResult.TblEstudioAmenaza.NewTblEstudioAmenazaRow())
                amenazasResult.TblEstudioAmenaza(indice).idAmenaza = amenaza.idAmenaza
                amenazasResult.TblEstudioAmenaza(indice).descripcionAmenaza = amenaza.descripcionAmenaza
                amenazasResult.TblEstudioAmenaza(indice).riesgoInherente = amenaza.riesgoInherente
                amenazasResult.TblEstudioAmenaza(indice).idNivel = amenaza.idNivel
                amenazasResult.TblEstudioAmenaza(indice).colorNivel = amenaza.colorNivel
                amenazasResult.TblEstudioAmenaza(indice).idRango = amenaza.idRango
                indice = indice + 1
            End If
        Next

        Return amenazasResult
    End Function

    ''' <summary>
    ''' Profile per category restricted to a process type. The process-type DAO takes the process
    ''' type first and the company second, which is why the arguments are swapped relative to this
    ''' method's own parameters.
    ''' </summary>
    Public Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorCategoria(idEmpresa As Integer, idTipoProceso As Integer) As DsRangoPeridaPerfil
        Dim daoConsolidadoRITipoProcesoCategoria As IDaoConsolidadoRITipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoCategoria)
        Dim consolidadoRITipoProcesoCategoria As DsCategoriaRiesgo = daoConsolidadoRITipoProcesoCategoria.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(idTipoProceso, idEmpresa)
        Dim rangosPerfil As DsRangoPeridaPerfil = ObtenerPerfilRiesgoDeAmenazasAsociadasACategoriasYTipoProceso(consolidadoRITipoProcesoCategoria, idTipoProceso)
        Return rangosPerfil
    End Function

    ''' <summary>
    ''' Same profile construction as the general version, except that each category's threats are
    ''' fetched for the given process type only.
    ''' </summary>
    Public Function ObtenerPerfilRiesgoDeAmenazasAsociadasACategoriasYTipoProceso(categorias As DsCategoriaRiesgo, idTipoProceso As Integer) As DsRangoPeridaPerfil
        Dim daoConsolidadoRITipoProcesoCategoria As IDaoConsolidadoRITipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoCategoria)
        Dim daoRiesgoInherente As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsRangoPerdidaPerfil As New DsRangoPeridaPerfil

        Dim indice As Integer
        For Each fila As DsCategoriaRiesgo.TblCategoriaRiesgoRow In categorias.TblCategoriaRiesgo.Rows
            ' Declaring the counters inside the loop gives every category fresh zero counts
            ' without an explicit reset.
            Dim totalMuyAlto = 0
            Dim totalAlto = 0
            Dim totalAceptable = 0
            Dim totalGrave = 0
            Dim amenazas As DsEstudioAmenaza = CType(daoConsolidadoRITipoProcesoCategoria.ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(fila.idCategoriaRiesgo, idTipoProceso), DsEstudioAmenaza)
            amenazas = ObtenerAmenazasConPeorCasodeRiesgoInherenteSinRepetir(amenazas)
            For Each amenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
                ' Same level mapping as the general profile: 1 Muy alto, 2 Alto, 3 Aceptable, 4
                ' Grave, and any other level is ignored.
                If amenaza.idNivel = 1 Then
                    totalMuyAlto = totalMuyAlto + 1
                ElseIf amenaza.idNivel = 2 Then
                    totalAlto = totalAlto + 1
                ElseIf amenaza.idNivel = 3 Then
                    totalAceptable = totalAceptable + 1
                ElseIf amenaza.idNivel = 4 Then
                    totalGrave = totalGrave + 1
                End If
            Next

            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsRangoPerdidaPerfil.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow())
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idCategoriaRiesgo = fila.idCategoriaRiesgo
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).descripcionCategoria = fila.descripcionCategoria
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazas = fila.TotalAmenazas
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelMa = 1
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasMuyAlto = totalMuyAlto
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelAl = 2
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasAlto = totalAlto
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelAc = 3
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasAceptable = totalAceptable
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).idNivelGr = 4
            dsRangoPerdidaPerfil.TblRangoPerdidaPerfil(indice).totalAmenazasGrave = totalGrave

            indice = indice + 1
        Next

        Return dsRangoPerdidaPerfil
    End Function


    ''' <summary>
    ''' For one category and one level, returns one row for every final loss range of the category's
    ''' company, holding the number of distinct threats at that level whose idRango is that range.
    ''' Ranges with no threats still appear, with a count of 0.
    ''' </summary>
    Public Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria(ByVal idCategoria As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio

        Dim amenazas As DsEstudioAmenaza
        Dim categorias As DsCategoriaRiesgo
        Dim dao As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
        ' The category is read only to learn its company. If no category row is found, indexing
        ' (0) below raises an exception.
        categorias = dao.ConsultarCategoriaRiesgoPoridCategoriaRiesgo(idCategoria)

        Dim indice As Integer
        Dim idEmpresa As Integer = categorias.TblCategoriaRiesgo(0).idEmpresa

        ' Passing 0 as the process type selects the general (all-process) threats.
        amenazas = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorCategoria(idCategoria, idNivel, 0)

        Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)

        ' Only ranges of type Final are counted. A threat whose idRango matches none of them adds
        ' to no count.
        Dim rangos As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresa(idEmpresa, Enumeracion.EnumTipoRangoPerdida.Final)
        Dim dsRangoEstudio As New DsRangoPerdidaEstudio
        Dim totalAmenazas As Integer

        ' Example: ranges 10, 11 and 12 with threats in ranges 10, 10 and 12 give the counts 2, 0
        ' and 1.
        For Each filaR As DsRangoPerdida.TblRangoPerdidaRow In rangos.TblRangoPerdida.Rows

            totalAmenazas = 0
            For Each filaA As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
                If filaA.idRango = filaR.idRango Then
                    totalAmenazas = totalAmenazas + 1
                End If
            Next

            dsRangoEstudio.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(dsRangoEstudio.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idRango = filaR.idRango
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).valorInicial = filaR.valorInicial
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).valorFinal = filaR.valorFinal
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).totalAmenazasPorNivel = totalAmenazas
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idNivel = idNivel
            ' idEstudio and idArea are fixed at 0 because this view covers a whole category rather
            ' than a single study or area.
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idEstudio = 0
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idArea = 0
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idCategoriaRiesgo = idCategoria
            indice = indice + 1
        Next
        Return dsRangoEstudio
    End Function

    ''' <summary>
    ''' Returns the distinct threats of a category whose idNivel equals the requested level,
    ''' optionally restricted to a process type. An idTipoProceso of 0 means all processes.
    ''' </summary>
    Public Function ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorCategoria(idCategoria As Integer, idNivel As Integer, idTipoProceso As Integer) As DsEstudioAmenaza
        Dim amenazasPorNivel As DsEstudioAmenaza
        Dim amenazas As New DsEstudioAmenaza
        Dim indice As Integer
        ' A non-zero process type routes the query to the process-type DAO, which also takes the
        ' process type; 0 uses the general DAO with the category id alone.
        If idTipoProceso <> 0 Then
            Dim DaoConsolidadoRITipoProcesoCategoria As IDaoConsolidadoRITipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoCategoria)
            amenazasPorNivel = CType(DaoConsolidadoRITipoProcesoCategoria.ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(idCategoria, idTipoProceso), DsEstudioAmenaza)
        Else
            Dim daoConsolidadoRI As IDaoConsolidadoRIGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRIGeneralCategoria)
            amenazasPorNivel = daoConsolidadoRI.ConsultarAmenazasAsociadasAunaCategoriaPorIdCategoria(idCategoria)
        End If

        ' Deduplication happens before the level filter. If a threat's first row has level 2 and a
        ' later row has level 1, asking for level 1 does not return that threat.
        amenazasPorNivel = ObtenerAmenazasConPeorCasodeRiesgoInherenteSinRepetir(amenazasPorNivel)

        For Each fila As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazasPorNivel.TblEstudioAmenaza.Rows
            ' Only exact level matches are kept, and the copy covers the same six columns as the
            ' deduplication step.
            If fila.idNivel = idNivel Then
                amenazas.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazas.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                amenazas.TblEstudioAmenaza(indice).idAmenaza = fila.idAmenaza
                amenazas.TblEstudioAmenaza(indice).descripcionAmenaza = fila.descripcionAmenaza
                amenazas.TblEstudioAmenaza(indice).riesgoInherente = fila.riesgoInherente
                amenazas.TblEstudioAmenaza(indice).idNivel = fila.idNivel
                amenazas.TblEstudioAmenaza(indice).colorNivel = fila.colorNivel
                amenazas.TblEstudioAmenaza(indice).idRango = fila.idRango
                indice = indice + 1
            End If
        Next
        Return amenazas
    End Function

    ''' <summary>
    ''' Same per-range counting as ConsultarRangosDePerdidaPorNivelRiesgoInherenteCategoria, except
    ''' that the threats are limited to the given process type. A process type of 0 makes it behave
    ''' exactly like the general version.
    ''' </summary>
    Public Function ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria(ByVal idCategoria As Integer, ByVal idNivel As Integer, ByVal idtipoProceso As Integer) As DsRangoPerdidaEstudio

        Dim amenazas As DsEstudioAmenaza
        Dim categorias As DsCategoriaRiesgo
        Dim dao As IDaoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgo)
        categorias = dao.ConsultarCategoriaRiesgoPoridCategoriaRiesgo(idCategoria)

        Dim indice As Integer
        Dim idEmpresa As Integer = categorias.TblCategoriaRiesgo(0).idEmpresa

        amenazas = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorCategoria(idCategoria, idNivel, idtipoProceso)

        Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)

        Dim rangos As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresa(idEmpresa, Enumeracion.EnumTipoRangoPerdida.Final)
        Dim dsRangoEstudio As New DsRangoPerdidaEstudio
        Dim totalAmenazas As Integer

        For Each filaR As DsRangoPerdida.TblRangoPerdidaRow In rangos.TblRangoPerdida.Rows

            totalAmenazas = 0
            For Each filaA As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
                If filaA.idRango = filaR.idRango Then
                    totalAmenazas = totalAmenazas + 1
                End If
            Next

            dsRangoEstudio.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(dsRangoEstudio.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idRango = filaR.idRango
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).valorInicial = filaR.valorInicial
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).valorFinal = filaR.valorFinal
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).totalAmenazasPorNivel = totalAmenazas
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idNivel = idNivel
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idEstudio = 0
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idArea = 0
            dsRangoEstudio.TblRangoPerdidaEstudio(indice).idCategoriaRiesgo = idCategoria
            indice = indice + 1
        Next
        Return dsRangoEstudio
    End Function

    ''' <summary>
    ''' Lists the threats behind one count of the general per-range view. For the same category,
    ''' level and range, the number of rows returned equals totalAmenazasPorNivel reported there.
    ''' </summary>
    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoria(idRango As Integer, idNivel As Integer, idCategoria As Integer) As DsEstudioAmenaza
        Dim amenazas As DsEstudioAmenaza = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorCategoria(idCategoria, idNivel, 0)
        Dim amenazasRango As New DsEstudioAmenaza
        Dim indice As Integer
        For Each fila As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
            ' Keeps only threats whose loss range equals the requested one, copying the same six
            ' columns into a fresh dataset.
            If fila.idRango = idRango Then
                amenazasRango.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasRango.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                amenazasRango.TblEstudioAmenaza(indice).idAmenaza = fila.idAmenaza
                amenazasRango.TblEstudioAmenaza(indice).descripcionAmenaza = fila.descripcionAmenaza
                amenazasRango.TblEstudioAmenaza(indice).riesgoInherente = fila.riesgoInherente
                amenazasRango.TblEstudioAmenaza(indice).idNivel = fila.idNivel
                amenazasRango.TblEstudioAmenaza(indice).colorNivel = fila.colorNivel
                amenazasRango.TblEstudioAmenaza(indice).idRango = fila.idRango
                indice = indice + 1
            End If
        Next
        Return amenazasRango
    End Function

    ''' <summary>
    ''' Process-type counterpart of the threat-by-range listing. Its rows match the counts of
    ''' ConsultarRangosDePerdidaPorTipoProcesoPorNivelRiesgoInherenteCategoria for the same
    ''' arguments.
    ''' </summary>
    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYCategoriaYTipoProceso(idRango As Integer, idNivel As Integer, idCategoria As Integer, idTipoProceso As Integer) As DsEstudioAmenaza
        Dim amenazas As DsEstudioAmenaza = ObtenerAmenazasSinRepertirAsociadasAunNivelDeRiesgoPorCategoria(idCategoria, idNivel, idTipoProceso)
        Dim amenazasRango As New DsEstudioAmenaza
        Dim indice As Integer
        For Each fila As DsEstudioAmenaza.TblEstudioAmenazaRow In amenazas.TblEstudioAmenaza.Rows
            If fila.idRango = idRango Then
                amenazasRango.TblEstudioAmenaza.AddTblEstudioAmenazaRow(amenazasRango.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                amenazasRango.TblEstudioAmenaza(indice).idAmenaza = fila.idAmenaza
                amenazasRango.TblEstudioAmenaza(indice).descripcionAmenaza = fila.descripcionAmenaza
                amenazasRango.TblEstudioAmenaza(indice).riesgoInherente = fila.riesgoInherente
                amenazasRango.TblEstudioAmenaza(indice).idNivel = fila.idNivel
                amenazasRango.TblEstudioAmenaza(indice).colorNivel = fila.colorNivel
                amenazasRango.TblEstudioAmenaza(indice).idRango = fila.idRango
                indice = indice + 1
            End If
        Next
        Return amenazasRango
    End Function
End Class
End Namespace
