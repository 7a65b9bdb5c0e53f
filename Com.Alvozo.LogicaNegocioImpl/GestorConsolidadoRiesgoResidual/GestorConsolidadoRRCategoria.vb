Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorConsolidadoRiesgoResidual
    ''' <summary>
    ''' Builds residual-risk consolidations by category, by process type and by threat. It reads
    ''' through DAOs and fills descriptions or counts into the returned DataSets.
    ''' </summary>
    Public Class GestorConsolidadoRRCategoria

        ''' <summary>
        ''' Atributo uníco de la clase GestorConsolidadoRRCategoria
        ''' </summary>
        Private Shared instance As GestorConsolidadoRRCategoria = Nothing

        ''' <summary>
        ''' Constructor por omisión
        ''' </summary>
        ''' <remarks>Este constructor se declara como privado para hacer de ésta una clase singleton.</remarks>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Retorna la instancia única de la clase GestorConsolidadoRRCategoria
        ''' </summary>
        ''' <returns>La instancia de la clase GestorConsolidadoRRCategoria</returns>
        ''' <remarks>Este método fué diseñado para obtener la instancia única a través de un patrón singleton. El método verifica si ya se encuentra creada dicha instancia para evitar generar más de una instancia de la misma clase.</remarks>
        Public Shared Function getInstance() As GestorConsolidadoRRCategoria
            ' The instance is created on the first call and reused afterwards. The class keeps no
            ' per-call state in fields, so one instance serves every caller.
            If (IsNothing(instance)) Then
                instance = New GestorConsolidadoRRCategoria()
            End If
            Return (instance)
        End Function

        ''' <summary>
        ''' Consulta el consolidado de riesgo residual general por cateogria
        ''' </summary>
        ''' <param name="idEmpresa">Identifica la empresa</param>
        ''' <returns>Dataset que contine el consolidado de riesgo residual general por cateogria</returns>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(ByVal idEmpresa As Int32) As DsCategoriaRiesgo
            ' DAOs are obtained from the locator on each call. Nothing is kept between calls.
            Dim daoConsolidadoRRCategoria As IDaoConsolidadoRRGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralCategoria)
            Dim daoProteccExistente As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            Dim dsConsolidadoRRCategoria As DsCategoriaRiesgo = daoConsolidadoRRCategoria.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(idEmpresa)
            Dim dsTipoProcesPorCategoria As DsProteccionRiesgo

            For Each cat As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsConsolidadoRRCategoria.TblCategoriaRiesgo
                ' Each row's porcentajePE is turned into its protection and residual-risk
                ' descriptions, one lookup per row. Only the first row of the lookup is used. The
                ' lookup must return at least one row for every percentage, or index (0) throws
                ' and no summary is returned.
                dsTipoProcesPorCategoria = daoProteccExistente.ConsultarValorAndSignificadoPEPorPorcentaje(cat.porcentajePE, idEmpresa)
                cat.proteccionExistente = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionPE
                cat.riesgoResidual = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionRR
            Next

            ' The DataSet is returned with its rows changed in place. The description columns are
            ' filled here, not by the query.
            Return (dsConsolidadoRRCategoria)
        End Function


        ''' <summary>
        ''' Consulta el consolidado de riesgo residual general por proceso y categoria
        ''' </summary>
        ''' <param name="idEmpresa">Identifica la empresa</param>
        ''' <param name="idCategoriaRiesgo">Identifica la categoria</param>
        ''' <returns>Dataset que contine el consolidado de riesgo residual general por proceso y categoria</returns>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(ByVal idEmpresa As Int32, ByVal idCategoriaRiesgo As Int32) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRRCategoria As IDaoConsolidadoRRGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralCategoria)
            Dim daoProteccExistente As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            Dim dsConsolidadoRRCategoriaProceso As DsRiesgoAmenazaEstudio = daoConsolidadoRRCategoria.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(idEmpresa, idCategoriaRiesgo)
            Dim dsTipoProcesPorCategoria As DsProteccionRiesgo
            For Each cat As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRCategoriaProceso.TblRiesgoAmenazaEstudio
                ' Same description lookup as by category: one query per row, first result row
                ' used, and an empty result throws.
                dsTipoProcesPorCategoria = daoProteccExistente.ConsultarValorAndSignificadoPEPorPorcentaje(cat.porcentajePE, idEmpresa)
                cat.proteccionExistente = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionPE
                cat.riesgoResidual = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionRR
            Next

            Return (dsConsolidadoRRCategoriaProceso)
        End Function


        ''' <summary>
        ''' Consulta el consolidado de riesgo residual general por proceso, categoria y amenaza
        ''' </summary>
        ''' <param name="idEmpresa">Identifica la empresa</param>
        ''' <param name="idCategoriaRiesgo">Identifica la categoria</param>
        ''' <returns>Dataset que contine el consolidado de riesgo residual general por proceso, categoria y amenaza</returns>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(ByVal idEmpresa As Int32, ByVal idCategoriaRiesgo As Int32, ByVal idEstudio As Int32) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRRCategoria As IDaoConsolidadoRRGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralCategoria)
            Dim daoProteccExistente As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            Dim dsConsolidadoRRCategoriaProceso As DsRiesgoAmenazaEstudio = daoConsolidadoRRCategoria.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(idEmpresa, idCategoriaRiesgo, idEstudio)
            Dim dsTipoProcesPorCategoria As DsProteccionRiesgo
            For Each cat As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRCategoriaProceso.TblRiesgoAmenazaEstudio
                ' Same description lookup per threat row: the first result row is used, and an
                ' empty result throws.
                dsTipoProcesPorCategoria = daoProteccExistente.ConsultarValorAndSignificadoPEPorPorcentaje(cat.porcentajePE, idEmpresa)
                cat.proteccionExistente = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionPE
                cat.riesgoResidual = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionRR
            Next

            Return (dsConsolidadoRRCategoriaProceso)
        End Function

        ''' <summary>
        ''' Consulta el consolidado de las amenazas por nivel de riesgo residual de un estusio
        ''' </summary>
        ''' <param name="idEmpresa">Identifica la empresa a la cual se le va a consultar las amenazas</param>
        ''' <returns>Dataset que contiene las amenazas por nivel</returns>
        Public Function ConsultarAmenazasPorNivelRRCategoria(ByVal idEmpresa As Int32) As DsRangoPeridaPerfil

            Dim daoConsolidadoRRCategoria As IDaoConsolidadoRRGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralCategoria)

            ' One row per category. The threat totals below are written into these rows, and this
            ' same DataSet is returned.
            Dim dsConsolidado As DsRangoPeridaPerfil = daoConsolidadoRRCategoria.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoria(idEmpresa)

            For Each cat As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsConsolidado.TblRangoPerdidaPerfil

                Dim idCategoria As Int32 = cat.idCategoriaRiesgo
                Dim dsTotalAmenazas As DsRiesgoAmenaza = daoConsolidadoRRCategoria.ConsultarAmenazasAsociadasACategoria(idCategoria, idEmpresa)

                Dim dsTotalPerfil As DsRangoPeridaPerfil
                Dim idAmenaza As Int32
                ' dsPerfil is created anew for each category, so deduplication is per category. A
                ' threat under two categories counts in both.
                Dim dsPerfil As New DsRangoPeridaPerfil
                Dim cont As Int32
                cont = 0

                ' Builds one row per distinct threat of this category, each with its residual-risk
                ' level. The level query runs for every threat row, including repeats that are
                ' then skipped.
                For Each totalAmenaza As DsRiesgoAmenaza.TblRiesgoAmenazaRow In dsTotalAmenazas.TblRiesgoAmenaza
                    idAmenaza = totalAmenaza.idAmenaza
                    Dim existe As Boolean = False
                    dsTotalPerfil = daoConsolidadoRRCategoria.ConsultarNivelRiesgoPorAmenaza(idAmenaza, idCategoria, idEmpresa)
                    ' A threat that appears more than once keeps the level found for its first
                    ' occurrence.
                    If dsPerfil.TblRangoPerdidaPerfil.Count > 0 Then
                        For Each perfil As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsPerfil.TblRangoPerdidaPerfil
                            If perfil.idAmenaza = idAmenaza Then
                                existe = True
                                Exit For
                            End If
                        Next
                    End If
                    If Not existe Then
                        ' dsPerfil only grows here, so index cont is the row just added.
                        dsPerfil.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsPerfil.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                        dsPerfil.TblRangoPerdidaPerfil(cont).idCategoriaRiesgo = idCategoria
                        dsPerfil.TblRangoPerdidaPerfil(cont).idAmenaza = idAmenaza
                        ' The level lookup must return at least one row for each new threat. An
                        ' empty result makes index (0) throw, and the whole consolidation fails.
                        dsPerfil.TblRangoPerdidaPerfil(cont).idNivel = dsTotalPerfil.TblRangoPerdidaPerfil(0).idNivel
                        cont = cont + 1
                    End If
                Next

                Dim contMuyAlt As Int32
                Dim contAlt As Int32
                Dim contAceptable As Int32
                Dim contGrave As Int32
                contAceptable = 0
                contAlt = 0
                contMuyAlt = 0
                contGrave = 0
                ' Level 1 counts as very high, 2 as high, 3 as acceptable and 4 as grave. Any other
                ' level is left out of all four totals. idNivelMa, idNivelAl, idNivelAc and
                ' idNivelGr are set only when that level occurs, so a level with no threats leaves
                ' its id unchanged. Example: threats at levels 1, 1 and 3 give very high 2, high 0,
                ' acceptable 1 and grave 0.
                For Each perfil As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsPerfil.TblRangoPerdidaPerfil
                    If perfil.idNivel = 1 Then
                        contMuyAlt = contMuyAlt + 1
                        cat.idNivelMa = perfil.idNivel
                    ElseIf perfil.idNivel = 2 Then
                        contAlt = contAlt + 1
                        cat.idNivelAl = perfil.idNivel
                    ElseIf perfil.idNivel = 3 Then
                        contAceptable = contAceptable + 1
                        cat.idNivelAc = perfil.idNivel
                    ElseIf perfil.idNivel = 4 Then
                        contGrave = contGrave + 1
                        cat.idNivelGr = perfil.idNivel
                    End If
                Next
                ' The totals are written even when they are zero, so every category row ends with
                ' all four counts set.
                cat.totalAmenazasMuyAlto = contMuyAlt
                cat.totalAmenazasAlto = contAlt
                cat.totalAmenazasAceptable = contAceptable
                cat.totalAmenazasGrave = contGrave
            Next

            ' Returns the query's own rows, now carrying the per-level totals.
            Return (dsConsolidado)
        End Function

        ''' <summary>
        ''' Consulta las rangos de perdida de la amenazas por nivel de riesgo residual de un estusio
        ''' </summary>
        ''' <param name="idEmpresa">Identifica la empresa a la cual se le va a consultar las amenazas</param>
        ''' <returns>Dataset que contiene lo rangos de perdida</returns>
        Public Function ConsultarRangosDePerdidaPorNivelRRCategoria(ByVal idEmpresa As Int32, ByVal idCategoriaRiesgo As Int32, ByVal idNivel As Int32) As DsRangoPerdidaEstudio
            Dim daoConsolidadoRRCategoria As IDaoConsolidadoRRGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralCategoria)
            Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
            ' dsRangos holds the company's loss ranges and is what this method returns, with the
            ' threat totals written into it. dsConsolidado only feeds the counting.
            Dim dsRangos As DsRangoPerdidaEstudio = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
            Dim dsConsolidado As DsRangoPerdidaEstudio = daoConsolidadoRRCategoria.ConsultarRangosDePerdidaPorCategoriaAndNivel(idEmpresa, idCategoriaRiesgo, idNivel)
            Dim dsAmenazasPorNivel As New DsRangoPeridaPerfil

            Dim idAmenaza As Int32
            Dim cont As Int32 = 0
            Dim contRango As Int32 = 0

            For Each rangosPerdida As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsConsolidado.TblRangoPerdidaEstudio
                Dim existe As Boolean = False
                idAmenaza = rangosPerdida.idAmenaza

                ' Each threat is counted once, even when the consolidated query returns it several
                ' times. The range kept is the one on its first row, so later rows for the same
                ' threat with a different range do not move it.
                If dsAmenazasPorNivel.TblRangoPerdidaPerfil.Count > 0 Then
                    For Each amenazas As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsAmenazasPorNivel.TblRangoPerdidaPerfil
                        If amenazas.idAmenaza = idAmenaza Then
                            existe = True
                            Exit For
                        End If
                    Next
                End If

                If Not existe Then
                    ' dsAmenazasPorNivel starts empty and only grows here, so the row just added
                    ' sits at index cont. cont must stay equal to the number of rows added, or the
                    ' assignments below would land on another row.
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsAmenazasPorNivel.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                    ' The category comes from the parameter, not from the query row, so every
                    ' working row carries the requested category.
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil(cont).idCategoriaRiesgo = idCategoriaRiesgo
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil(cont).idAmenaza = idAmenaza
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil(cont).idRango = rangosPerdida.idRango
                    cont = cont + 1
                End If

                ' The per-range totals are rebuilt from the whole deduplicated list after every
                ' consolidated row, so the values left when the outer loop ends cover all threats.
                ' A range is written only when at least one threat falls in it. A range with no
                ' threats keeps whatever totalAmenazasPorNivel it already had. Example: threat A
                ' in range 2, B in range 2 and C in range 5 give 2 for range 2 and 1 for range 5.
                For Each rangosDePerdida As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangos.TblRangoPerdidaEstudio
                    Dim totAmenazas As Int32 = 0
                    For Each perfil As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsAmenazasPorNivel.TblRangoPerdidaPerfil
                        If perfil.idRango = rangosDePerdida.idRango Then
                            totAmenazas = totAmenazas + 1
                            rangosDePerdida.totalAmenazasPorNivel = totAmenazas
                        End If
                    Next
                Next
            Next

            Return (dsRangos)
        End Function

        ''' <summary>
        ''' Consulta las amenazas de los rangos de perdida por nivel
        ''' </summary>
        ''' <param name="datosConsulta">Permite filtar la consulta</param>
        ''' <returns>Dataset que contiene las amenazas de los rangos de perdida por nivel</returns>
        Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRCategoria(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
            Dim daoConsolidadoRRCategoria As IDaoConsolidadoRRGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralCategoria)

            ' Pass-through: the filter goes to the DAO unchanged, and its result is returned as
            ' is.
            Dim dsRangoAmenaza As DsRangoPeridaPerfil = daoConsolidadoRRCategoria.ConsultarDatosDeAmenazaPorCategoriaNivelAndRango(datosConsulta)

            Return (dsRangoAmenaza)
        End Function

        ''' <summary>
        ''' Consulta el consolidado de riesgo residual por tipo de proceso y categoria
        ''' </summary>
        ''' <param name="idEmpresa">Identifica la empresa</param>
        ''' <param name="idTipoMacroproceso">Identifica el tipo de proceso</param>
        ''' <returns>Dataset que contiene el consolidado de riesgo residual por tipo de proceso y categoria</returns>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(ByVal idEmpresa As Int32, ByVal idTipoMacroproceso As Int32) As DsCategoriaRiesgo
            Dim daoConsolidadoRRTipoProcesoCategoria As IDaoConsolidadoRRTipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoCategoria)
            Dim daoProteccExistente As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            Dim dsConsolidadoRRTipoProceso As DsCategoriaRiesgo = daoConsolidadoRRTipoProcesoCategoria.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoria(idEmpresa, idTipoMacroproceso)
            Dim dsTipoProcesPorCategoria As DsProteccionRiesgo

            For Each cat As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsConsolidadoRRTipoProceso.TblCategoriaRiesgo
                ' Descriptions are looked up per category row with the company given as a
                ' parameter. An empty lookup throws.
                dsTipoProcesPorCategoria = daoProteccExistente.ConsultarValorAndSignificadoPEPorPorcentaje(cat.porcentajePE, idEmpresa)
                cat.proteccionExistente = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionPE
                cat.riesgoResidual = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionRR
            Next

            Return (dsConsolidadoRRTipoProceso)
        End Function

        ''' <summary>
        ''' Consulta el consolidado de riesgo residual por tipo de proceso, categoria y proceso
        ''' </summary>
        ''' <param name="datosConsulta">Permites filtrar la consulta</param>
        ''' <returns>Dataset que contiene el consolidado de riesgo residual por tipo de proceso, categoria y proceso</returns>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRRTipoProcesoCategoria As IDaoConsolidadoRRTipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoCategoria)
            Dim daoProteccExistente As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            Dim dsConsolidadoRRTipoProcesoProceso As DsRiesgoAmenazaEstudio = daoConsolidadoRRTipoProcesoCategoria.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(datosConsulta)
            Dim dsTipoProcesPorCategoria As DsProteccionRiesgo
            For Each cat As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRTipoProcesoProceso.TblRiesgoAmenazaEstudio
                ' The company for the lookup is read from the first row of the filter, so
                ' datosConsulta must hold at least one row. Further rows do not change which
                ' company's descriptions are used.
                dsTipoProcesPorCategoria = daoProteccExistente.ConsultarValorAndSignificadoPEPorPorcentaje(cat.porcentajePE, datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
                cat.proteccionExistente = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionPE
                cat.riesgoResidual = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionRR
            Next

            Return (dsConsolidadoRRTipoProcesoProceso)
        End Function

        ''' <summary>
        ''' Consulta las amenazas del consolidado de riesgo residual por tipo de proceso, categoria y proceso
        ''' </summary>
        ''' <param name="datosConsulta">Permite filtrar la consulta</param>
        ''' <returns>Dataset que contiene el consolidado de riesgo residual por tipo de proceso, categoria, proceso y amenaza</returns>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRRTipoProcesoCategoria As IDaoConsolidadoRRTipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoCategoria)
            Dim daoProteccExistente As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            Dim dsConsolidadoRRTipoProcesoProceso As DsRiesgoAmenazaEstudio = daoConsolidadoRRTipoProcesoCategoria.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(datosConsulta)
            Dim dsTipoProcesPorCategoria As DsProteccionRiesgo
            For Each cat As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRTipoProcesoProceso.TblRiesgoAmenazaEstudio
                ' As in the process variant, the company comes from the first filter row, and the
                ' first lookup row supplies both descriptions.
                dsTipoProcesPorCategoria = daoProteccExistente.ConsultarValorAndSignificadoPEPorPorcentaje(cat.porcentajePE, datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
                cat.proteccionExistente = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionPE
                cat.riesgoResidual = dsTipoProcesPorCategoria.TblProtExistenteRiesgoResidual(0).descripcionRR
            Next

            Return (dsConsolidadoRRTipoProcesoProceso)
        End Function

        ''' <summary>
        ''' Consulta las amenazas por nivel de riesgo residual por cateoria y tipo de proceso
        ''' </summary>
        ''' <param name="idEmpresa">Identifica la empresa</param>
        ''' <param name="idTipoMacroproceso">Identifica el tipo de proceso</param>
        ''' <returns>Dataset que contiene las amenazas por nivel de riesgo residual por cateoria y tipo de proceso</returns>
        Public Function ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso(ByVal idEmpresa As Int32, ByVal idTipoMacroproceso As Int32) As DsRangoPeridaPerfil

            Dim daoConsolidadoRRTipoProcesoCategoria As IDaoConsolidadoRRTipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoCategoria)

            ' One row per category for the given process type. The counts below are written into
            ' these rows.
            Dim dsConsolidado As DsRangoPeridaPerfil = daoConsolidadoRRTipoProcesoCategoria.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorCategoriaAndTipoProceso(idEmpresa, idTipoMacroproceso)

            For Each cat As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsConsolidado.TblRangoPerdidaPerfil

                Dim idCategoria As Int32 = cat.idCategoriaRiesgo
                Dim dsTotalAmenazas As DsRiesgoAmenaza = daoConsolidadoRRTipoProcesoCategoria.ConsultarAmenazasAsociadasACategoriaPorTipoProceso(idCategoria, idTipoMacroproceso)

                Dim dsTotalPerfil As DsRangoPeridaPerfil
                Dim idAmenaza As Int32
                Dim dsPerfil As New DsRangoPeridaPerfil
                Dim cont As Int32
                cont = 0

                ' Same distinct-threat pass as the general variant, with the level looked up by
                ' process type.
                For Each totalAmenaza As DsRiesgoAmenaza.TblRiesgoAmenazaRow In dsTotalAmenazas.TblRiesgoAmenaza
                    idAmenaza = totalAmenaza.idAmenaza
                    Dim existe As Boolean = False
                    dsTotalPerfil = daoConsolidadoRRTipoProcesoCategoria.ConsultarNivelRiesgoPorAmenazaAndTipoProceso(idAmenaza, idTipoMacroproceso)
                    If dsPerfil.TblRangoPerdidaPerfil.Count > 0 Then
                        For Each perfil As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsPerfil.TblRangoPerdidaPerfil
                            If perfil.idAmenaza = idAmenaza Then
                                existe = True
                                Exit For
                            End If
                        Next
                    End If
                    ' A repeated threat keeps the level of its first occurrence. cont indexes the
                    ' row just appended.
                    If Not existe Then
                        dsPerfil.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsPerfil.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                        dsPerfil.TblRangoPerdidaPerfil(cont).idCategoriaRiesgo = idCategoria
                        dsPerfil.TblRangoPerdidaPerfil(cont).idAmenaza = idAmenaza
                        ' The level lookup must return at least one row for each new threat, or
                        ' index (0) throws.
                        dsPerfil.TblRangoPerdidaPerfil(cont).idNivel = dsTotalPerfil.TblRangoPerdidaPerfil(0).idNivel
                        cont = cont + 1
                    End If
                Next

                Dim contMuyAlt As Int32
                Dim contAlt As Int32
                Dim contAceptable As Int32
                Dim contGrave As Int32
                contAceptable = 0
                contAlt = 0
                contMuyAlt = 0
                contGrave = 0
                ' Level 4 adds a grave total, as in the general variant. Other levels are not
                ' counted, and a level id is set only when that level occurs.
                ' Example: levels 1, 4 and 4 give very high 1 and grave 2.
                For Each perfil As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsPerfil.TblRangoPerdidaPerfil
                    Select Case perfil.idNivel
                        Case 1
                            contMuyAlt = contMuyAlt + 1
                            cat.idNivelMa = perfil.idNivel
                        Case 2
                            contAlt = contAlt + 1
                            cat.idNivelAl = perfil.idNivel
                        Case 3
                            contAceptable = contAceptable + 1
                            cat.idNivelAc = perfil.idNivel
                        Case 4
                            contGrave = contGrave + 1
                            cat.idNivelGr = perfil.idNivel
                    End Select
                Next
                cat.totalAmenazasMuyAlto = contMuyAlt
                cat.totalAmenazasAlto = contAlt
                cat.totalAmenazasAceptable = contAceptable
                cat.totalAmenazasGrave = contGrave
            Next
            Return (dsConsolidado)
        End Function

        ''' <summary>
        ''' Consulta los rango de perdida por nivel de riesgo residual por cateoria y tipo de proceso
        ''' </summary>
        ''' <param name="datosConsulta">Permite filtrar la consulta</param>
        ''' <returns>Dataset que contiene los rango de perdida por nivel de riesgo residual por cateoria y tipo de proceso</returns>
        Public Function ConsultarRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
            Dim daoConsolidadoRRTipoProcesoCategoria As IDaoConsolidadoRRTipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoCategoria)
            Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
            ' The company and category are read from the first row of the filter, so datosConsulta
            ' must hold at least one row. The full filter still goes to the query below.
            Dim idEmpresa As Int32 = datosConsulta.TblRangoPerdidaEstudio(0).idEmpresa
            Dim idCategoria As Int32 = datosConsulta.TblRangoPerdidaEstudio(0).idCategoriaRiesgo
            Dim dsRangos As DsRangoPerdidaEstudio = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
            Dim dsConsolidado As DsRangoPerdidaEstudio = daoConsolidadoRRTipoProcesoCategoria.ConsultarRangosDePerdidaPorCategoriaAndNivelPorTipoProceso(datosConsulta)
            Dim dsAmenazasPorNivel As New DsRangoPeridaPerfil

            Dim idAmenaza As Int32
            Dim cont As Int32 = 0
            Dim contRango As Int32 = 0

            For Each rangosPerdida As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsConsolidado.TblRangoPerdidaEstudio
                Dim existe As Boolean = False
                idAmenaza = rangosPerdida.idAmenaza


                ' Each threat is counted once, with the range from its first row.
                If dsAmenazasPorNivel.TblRangoPerdidaPerfil.Count > 0 Then
                    For Each amenazas As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsAmenazasPorNivel.TblRangoPerdidaPerfil
                        If amenazas.idAmenaza = idAmenaza Then
                            existe = True
                            Exit For
                        End If
                    Next
                End If

                If Not existe Then
                    ' cont tracks the number of rows added, so it indexes the row just appended.
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsAmenazasPorNivel.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil(cont).idCategoriaRiesgo = idCategoria
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil(cont).idAmenaza = idAmenaza
                    dsAmenazasPorNivel.TblRangoPerdidaPerfil(cont).idRango = rangosPerdida.idRango
                    cont = cont + 1
                End If

                ' Same counting as the general variant: totals are rebuilt after every
                ' consolidated row. A range with no threats is never written.
                For Each rangosDePerdida As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangos.TblRangoPerdidaEstudio
                    Dim totAmenazas As Int32 = 0
                    For Each perfil As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsAmenazasPorNivel.TblRangoPerdidaPerfil
                        If perfil.idRango = rangosDePerdida.idRango Then
                            totAmenazas = totAmenazas + 1
                            rangosDePerdida.totalAmenazasPorNivel = totAmenazas
                        End If
                    Next
                Next
            Next

            Return (dsRangos)
        End Function

        ''' <summary>
        ''' Consulta los amenazas de los rango de perdida por nivel de riesgo residual por cateoria y tipo de proceso
        ''' </summary>
        ''' <param name="datosConsulta">Permite filtrar la consulta</param>
        ''' <returns>Dataset que contiene los dataset de amenaza por rang de perdida por nivel de riesgo residual por cateoria y tipo de proceso</returns>
        Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRCategoriaPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
            Dim daoConsolidadoRRTipoProcesoCategoria As IDaoConsolidadoRRTipoProcesoCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoCategoria)

            ' Pass-through to the process-type query, with no further processing.
            Dim dsRangoAmenaza As DsRangoPeridaPerfil = daoConsolidadoRRTipoProcesoCategoria.ConsultarDatosDeAmenazaPorCategoriaNivelAndRangoPorTipoProceso(datosConsulta)

            Return (dsRangoAmenaza)
        End Function

    End Class
End Namespace
