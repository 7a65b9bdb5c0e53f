' Builds residual-risk consolidation reports for a company's studies in two families: general by
' process, and restricted to one macroprocess type. Each method resolves its data-access objects
' through LocalizadorAccesoDatos, runs one query, and then reworks the returned typed dataset in
' place before handing it back. The report queries add to each row the existing-protection and
' residual-risk descriptions that match its porcentajePE. The per-level queries spread per-color
' counts into one row per study. The per-range queries copy counts onto the company's full list of
' loss ranges. The class is a lazily created singleton whose only field is that instance.
Option Strict Off
Option Explicit On
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Namespace GestorConsolidadoRiesgoResidual
    ''' <summary>
    ''' Apart from the shared instance, nothing is kept between calls, because each method fetches
    ''' fresh DAO references, so the public methods can be called in any order.
    ''' </summary>
    Public Class GestorCononsolidadoRRProceso

#Region "Atributos"
        ''' <summary>
        ''' Stays Nothing until the first getInstance call, then holds the one object that is
        ''' returned from then on.
        ''' </summary>
        Private Shared instance As GestorCononsolidadoRRProceso = Nothing
#End Region

#Region "Constructor"

        ''' <summary>
        ''' Being private, this constructor leaves getInstance as the only way for outside code to
        ''' get an object of this class.
        ''' </summary>
        Private Sub New()
        End Sub

#End Region

#Region "Métodos Públicos"

        ''' <summary>
        ''' Obtiene una única instancia de la clase GestorCononsolidadoRRProceso.
        ''' </summary>
        ''' <returns>Instancia de la clase GestorCononsolidadoRRProceso.</returns>
        ''' <remarks></remarks>
        Public Shared Function getInstance() As GestorCononsolidadoRRProceso
            ' On the first call this branch creates the object; every later call skips it and
            ' returns the same reference.
            If (IsNothing(instance)) Then
                instance = New GestorCononsolidadoRRProceso()
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Consulta el consolidado de riesgo residualde la amenaza.
        ''' </summary>
        ''' <param name="idEmpresa">identificador de la empresa</param>
        ''' <returns>DsEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProceso(ByVal idEmpresa As Integer) As DsEstudio
            ' The DAOs are looked up on every call instead of being cached in fields, so the
            ' singleton holds no reference to the data layer.
            Dim daoConsolidadoRR As IDaoConsolidadoRRProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRProceso)
            Dim daoPRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

            ' The DAO's rows carry porcentajePE; the loop below fills proteccionExistente and
            ' riesgoResidual from it, so whatever the query put in those two columns is
            ' overwritten.
            Dim dsReporte As DsEstudio = daoConsolidadoRR.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(idEmpresa)

            Dim descripciones As DsProteccionRiesgo

            ' This runs one extra lookup query per report row, so cost grows with the row count;
            ' an empty table skips the loop and the dataset is returned unchanged.
            For Each row As DsEstudio.TblEstudioRow In dsReporte.TblEstudio

                ' Only the first row of the lookup is used. If the lookup returns no row for this
                ' percentage and company, the (0) index throws and the whole report call fails.
                descripciones = daoPRR.ConsultarValorAndSignificadoPEPorPorcentaje(row.porcentajePE, idEmpresa)
                ' Assigning to the row edits the DAO's dataset directly, so the row's state turns
                ' to Modified under normal DataRow rules and no copy is made.
                row.proteccionExistente = descripciones.TblProtExistenteRiesgoResidual(0).descripcionPE
                row.riesgoResidual = descripciones.TblProtExistenteRiesgoResidual(0).descripcionRR

            Next

            ' The same dataset object the DAO produced is returned, now carrying the description
            ' columns.
            Return dsReporte
        End Function

        ''' <summary>
        ''' Consulta el consolidado de riesgo residualde la amenaza para proceso.
        ''' </summary>
        ''' <param name="idEmpresa">identificador de la empresa</param>
        ''' <param name="idEstudio">identificador del estudio</param>
        ''' <returns>DsRiesgoAmenazaEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRR As IDaoConsolidadoRRProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRProceso)
            Dim daoPRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            ' This is narrowed to one study, and its rows are risk-threat rows instead of study
            ' rows, but the enrichment below follows the same steps as the general report.
            Dim dsReporte As DsRiesgoAmenazaEstudio = daoConsolidadoRR.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(idEmpresa, idEstudio)
            Dim descripciones As DsProteccionRiesgo

            For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsReporte.TblRiesgoAmenazaEstudio
                ' The percentage is looked up against idEmpresa from the parameter, not against a
                ' value from the row, so every row is resolved in the company's own scale.
                descripciones = daoPRR.ConsultarValorAndSignificadoPEPorPorcentaje(row.porcentajePE, idEmpresa)
                row.proteccionExistente = descripciones.TblProtExistenteRiesgoResidual(0).descripcionPE
                row.riesgoResidual = descripciones.TblProtExistenteRiesgoResidual(0).descripcionRR

            Next

            Return dsReporte
        End Function

        ''' <summary>
        '''Consulta el consolidado de riesgo residual por amenaza.
        ''' </summary>
        ''' <param name="idEmpresa">identificador de la empresa</param>
        ''' <param name="idEstudio">identificador del estudio</param>
        ''' <param name="idCategoriaRiesgo">identificador de la categoria</param>
        ''' <returns>DsRiesgoAmenazaEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRR As IDaoConsolidadoRRProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRProceso)
            Dim daoPRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            ' The category id is passed on to the query as a further filter; the description
            ' lookup below does not use it.
            Dim dsReporte As DsRiesgoAmenazaEstudio = daoConsolidadoRR.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoriaAndAmenaza(idEmpresa, idEstudio, idCategoriaRiesgo)
            Dim descripciones As DsProteccionRiesgo

            For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsReporte.TblRiesgoAmenazaEstudio
                ' This is the same per-row lookup as above, with the same failure when the lookup
                ' comes back empty.
                descripciones = daoPRR.ConsultarValorAndSignificadoPEPorPorcentaje(row.porcentajePE, idEmpresa)
                row.proteccionExistente = descripciones.TblProtExistenteRiesgoResidual(0).descripcionPE
                row.riesgoResidual = descripciones.TblProtExistenteRiesgoResidual(0).descripcionRR

            Next

            Return dsReporte
        End Function

        ''' <summary>
        ''' Consulta las amenazas por nivel del consolidado de riesgo residual para proceso.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa.</param>
        ''' <returns>DsRangoPeridaPerfil</returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasPorNivelRRProceso(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
            ' Each call resolves a single DAO because both queries used in this method belong to
            ' the consolidation DAO.
            Dim daoConsolidadoRR As IDaoConsolidadoRRProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRProceso)
            ' This returns one row per study with its totals. The per-level columns of those rows
            ' are then filled from a second query per study.
            Dim dsDatos As DsRangoPeridaPerfil = daoConsolidadoRR.ConsultarTotalDeAmenazasDeUnEStudioPorIdEmpresa(idEmpresa)
            Dim temp As DsRangoPeridaPerfil
            ' fila mirrors the position of the current outer row.
            ' dsDatos.TblRangoPerdidaPerfil(fila) is the same row as row only because For Each
            ' walks the table in index order and fila is increased once per row.
            Dim fila As Integer = 0
            Dim idEstudio As Integer

            For Each row As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsDatos.TblRangoPerdidaPerfil
                idEstudio = row.idEstudio
                ' For each study a query returns one row per risk level, with the color of the
                ' level, its id and its threat count.
                temp = daoConsolidadoRR.ConsultarTotalAmenazasPorNivelDeUnEstudio(idEmpresa, idEstudio)
                For Each row2 As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In temp.TblRangoPerdidaPerfil
                    ' This guard drops rows of other studies. If two rows of one study share a
                    ' color, the later one overwrites the earlier one's count and level id.
                    If idEstudio = row2.idEstudio Then
                        ' "rojo", "naranja", "amarillo" and "verde" are copied here, as in the
                        ' process-type variant. A row with any other color leaves that study's
                        ' level columns as the first query returned them.
                        If row2.colorNivel = "rojo" Then

                            ' Red maps to the MuyAlto columns. Example: if study 9 sits at fila 1
                            ' and its rows are rojo with count 3 and idNivel 12, and verde with
                            ' count 5 and idNivel 15, then row 1 gets totalAmenazasMuyAlto 3,
                            ' idNivelMa 12, totalAmenazasAceptable 5 and idNivelAc 15.
                            dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasMuyAlto = row2.totalAmenazasPorNivel

                            dsDatos.TblRangoPerdidaPerfil(fila).idNivelMa = row2.idNivel

                        ElseIf row2.colorNivel = "naranja" Then
                            ' Orange maps to the Grave columns, the level id going to idNivelGr.
                            dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasGrave = row2.totalAmenazasPorNivel
                            dsDatos.TblRangoPerdidaPerfil(fila).idNivelGr = row2.idNivel
                        ElseIf row2.colorNivel = "amarillo" Then
                            ' Yellow maps to the Alto columns, the level id going to idNivelAl.
                            dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasAlto = row2.totalAmenazasPorNivel

                            dsDatos.TblRangoPerdidaPerfil(fila).idNivelAl = row2.idNivel

                        ElseIf row2.colorNivel = "verde" Then
                            ' Green maps to the Aceptable columns, the level id going to
                            ' idNivelAc.
                            dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasAceptable = row2.totalAmenazasPorNivel
                            dsDatos.TblRangoPerdidaPerfil(fila).idNivelAc = row2.idNivel

                        End If

                    End If

                Next
                ' This increment stays outside the inner loop so that fila advances even for a
                ' study whose level query matched nothing, keeping it aligned with row.
                fila = fila + 1
            Next


            ' The returned dataset is the first query's result, with the per-color columns filled
            ' in place.
            Return dsDatos
        End Function

        ''' <summary>
        ''' Consulta las amenazas por rango de perdida por nivel del consolidado de riesgo residual para proceso.
        ''' </summary>
        ''' <param name="datosConsulta">Datos para la consulta (idEmpresa, idEstudio, idNivel).</param>
        ''' <returns>DsRangoPeridaPerfil</returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasPorRangosDePerdidaPorNivelRRProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
            Dim daoConsolidadoRR As IDaoConsolidadoRRProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRProceso)
            ' The request dataset goes straight to the DAO and its result is returned untouched;
            ' no further processing happens in this layer.
            Dim dsDatos As DsRangoPeridaPerfil = daoConsolidadoRR.ConsultarDatosDeAmenazaPorRangoDePerdida(datosConsulta)

            Return dsDatos
        End Function

        ''' <summary>
        ''' Consulta las amenazas por rango de perdida por nivel del consolidado de riesgo residual para proceso.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa.</param>
        ''' <param name="idEstudio">Identificador del estudio.</param>
        ''' <param name="idNivel">Identificador del nivel.</param>
        ''' <returns>DsRangoPerdidaEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarRangosDePerdidaPorNivelRRProceso(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
            Dim daoConsolidadoRR As IDaoConsolidadoRRProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRProceso)
            Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
            ' The range list depends on the company alone. idEstudio and idNivel only narrow the
            ' counts query on the next line.
            Dim dsDatos As DsRangoPerdidaEstudio = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
            ' This returns threat counts keyed by idRango for one study and level, usually for
            ' only some of the ranges.
            Dim dsDatos2 As DsRangoPeridaPerfil = daoConsolidadoRR.ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudio(idEmpresa, idEstudio, idNivel)

            Dim fila As Integer = 0
            ' The outer loop walks every range of the company, so ranges with no threats still
            ' show up in the result.
            For Each row As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsDatos.TblRangoPerdidaEstudio.Rows
                For Each row2 As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsDatos2.TblRangoPerdidaPerfil
                    ' Rows are matched by idRango. Example: with ranges 1, 2 and 3, and count rows
                    ' (2, 4) and (3, 1), range 2 gets 4, range 3 gets 1, and range 1 keeps
                    ' whatever the range query put in totalAmenazasPorNivel.
                    If row.idRango = row2.idRango Then
                        row.totalAmenazasPorNivel = row2.totalAmenazasPorNivel
                        ' The loop stops at the first match, so a later count row with the same
                        ' idRango is ignored; the nested loops cost ranges times count rows.
                        Exit For
                    End If
                Next
            Next

            ' The range list is returned with the counts merged in, not the counts dataset.
            Return dsDatos
        End Function

        ''' <summary>
        ''' Consulta el consolidado de riesgo residualde la amenaza para proceso por tipo de proceso.
        ''' </summary>
        ''' <param name="idEmpresa">identificador de la empresa</param>
        ''' <param name="idTipoMacroproceso">Identificador del tipo de macroproceso.</param>
        ''' <returns>DsEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As LogicaNegocio.DsEstudio
            ' This family uses the macroprocess-type consolidation DAO, while the description
            ' lookup still comes from the same protection DAO as above.
            Dim daoConsolidadoRR As IDaoConsolidadoRRTipoProcesoProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoProceso)
            Dim daoPRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

            ' This is the same report as the general one, restricted to macroprocesses of
            ' idTipoMacroproceso, and the loop below enriches it in the same way.
            Dim dsReporte As DsEstudio = daoConsolidadoRR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(idEmpresa, idTipoMacroproceso)

            Dim descripciones As DsProteccionRiesgo

            For Each row As DsEstudio.TblEstudioRow In dsReporte.TblEstudio

                descripciones = daoPRR.ConsultarValorAndSignificadoPEPorPorcentaje(row.porcentajePE, idEmpresa)
                row.proteccionExistente = descripciones.TblProtExistenteRiesgoResidual(0).descripcionPE
                row.riesgoResidual = descripciones.TblProtExistenteRiesgoResidual(0).descripcionRR

            Next

            Return dsReporte
        End Function

        ''' <summary>
        ''' Consulta el consolidado de riesgo residualde la amenaza para proceso por tipo de proceso.
        ''' </summary>
        ''' <param name="datosConsulta">Datos para la consulta(idEmpresa, idTipoProceso).</param>
        ''' <returns>DsRiesgoAmenazaEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRR As IDaoConsolidadoRRTipoProcesoProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoProceso)
            Dim daoPRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            ' The whole request dataset goes to the DAO, which reads its filters from it.
            Dim dsReporte As DsRiesgoAmenazaEstudio = daoConsolidadoRR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(datosConsulta)
            Dim descripciones As DsProteccionRiesgo

            For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsReporte.TblRiesgoAmenazaEstudio
                ' The company id comes from the first row of the request, so datosConsulta must
                ' hold at least one row, or the (0) index throws. That first row's idEmpresa is
                ' used for every lookup.
                descripciones = daoPRR.ConsultarValorAndSignificadoPEPorPorcentaje(row.porcentajePE, datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
                row.proteccionExistente = descripciones.TblProtExistenteRiesgoResidual(0).descripcionPE
                row.riesgoResidual = descripciones.TblProtExistenteRiesgoResidual(0).descripcionRR

            Next

            Return dsReporte
        End Function

        ''' <summary>
        '''Consulta el consolidado de riesgo residual por amenaza para proceso por tipo de proceso.
        ''' </summary>
        ''' <param name="datosConsulta">Datos para la consulta(idEmpresa, idTipoProceso, idCategoria)</param>
        ''' <returns>DsRiesgoAmenazaEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
            Dim daoConsolidadoRR As IDaoConsolidadoRRTipoProcesoProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoProceso)
            Dim daoPRR As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
            ' The category filter also travels inside datosConsulta; this layer reads only
            ' idEmpresa from it.
            Dim dsReporte As DsRiesgoAmenazaEstudio = daoConsolidadoRR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoriaAndAmenaza(datosConsulta)
            Dim descripciones As DsProteccionRiesgo

            For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsReporte.TblRiesgoAmenazaEstudio
                ' As above, the company id is read from the request's first row, which must exist.
                descripciones = daoPRR.ConsultarValorAndSignificadoPEPorPorcentaje(row.porcentajePE, datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
                row.proteccionExistente = descripciones.TblProtExistenteRiesgoResidual(0).descripcionPE
                row.riesgoResidual = descripciones.TblProtExistenteRiesgoResidual(0).descripcionRR

            Next

            Return dsReporte
        End Function

        ''' <summary>
        ''' Consulta las amenazas por nivel del consolidado de riesgo residual para proceso por tipo de proceso.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa.</param>
        ''' <param name="idTipoMacroproceso">Identificador del tipo de macroproceso.</param>
        ''' <returns>DsRangoPeridaPerfil</returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasPorNivelRRPorTipoProcesoProceso(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
            Dim daoConsolidadoRR As IDaoConsolidadoRRTipoProcesoProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoProceso)
            ' This gives one row per study of the company within the macroprocess type; the loop
            ' fills their level columns.
            Dim dsDatos As DsRangoPeridaPerfil = daoConsolidadoRR.ConsultarTotalDeAmenazasDeEstudiosPorTipoProcesoAndIdEmpresa(idEmpresa, idTipoMacroproceso)
            Dim temp As DsRangoPeridaPerfil
            Dim fila As Integer = 0
            Dim idEstudio As Integer

            For Each row As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsDatos.TblRangoPerdidaPerfil
                idEstudio = row.idEstudio
                ' The type id is passed again so that the per-level counts are limited to the same
                ' macroprocess type as the study list.
                temp = daoConsolidadoRR.ConsultarTotalAmenazasPorNivelDeUnEstudioPorTipoProceso(idEmpresa, idEstudio, idTipoMacroproceso)
                For Each row2 As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In temp.TblRangoPerdidaPerfil
                    If idEstudio = row2.idEstudio Then
                        ' The colors map to columns exactly as in
                        ' ConsultarAmenazasPorNivelRRProceso; any other color matches no Case and
                        ' leaves the row as it came.
                        Select Case row2.colorNivel
                            Case "rojo"
                                dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasMuyAlto = row2.totalAmenazasPorNivel
                                dsDatos.TblRangoPerdidaPerfil(fila).idNivelMa = row2.idNivel
                            Case "naranja"
                                dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasGrave = row2.totalAmenazasPorNivel
                                dsDatos.TblRangoPerdidaPerfil(fila).idNivelGr = row2.idNivel
                            Case "amarillo"
                                dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasAlto = row2.totalAmenazasPorNivel
                                dsDatos.TblRangoPerdidaPerfil(fila).idNivelAl = row2.idNivel
                            Case "verde"
                                dsDatos.TblRangoPerdidaPerfil(fila).totalAmenazasAceptable = row2.totalAmenazasPorNivel
                                dsDatos.TblRangoPerdidaPerfil(fila).idNivelAc = row2.idNivel

                        End Select
                    End If
                Next
                ' This keeps fila equal to the index of row, as in the general variant.
                fila = fila + 1
            Next

            Return dsDatos
        End Function

        ''' <summary>
        ''' Consulta las amenazas por rango de perdida por nivel del consolidado de riesgo residual para proceso por tipo de proceso.
        ''' </summary>
        ''' <param name="datosConsulta">Datos para la consulta (idEmpresa, idEstudio, idNivel).</param>
        ''' <returns>DsRangoPeridaPerfil</returns>
        ''' <remarks></remarks>
        Public Function ConsultarAmenazasPorRangosDePerdidaPorNivelRRPorTipoProceso(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
            Dim daoConsolidadoRR As IDaoConsolidadoRRTipoProcesoProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoProceso)
            ' This passes straight through to the type-filtered DAO query with no post-processing.
            Dim dsDatos As DsRangoPeridaPerfil = daoConsolidadoRR.ConsultarDatosDeAmenazaPorRangoDePerdidaPorTipoProceso(datosConsulta)

            Return dsDatos
        End Function

        ''' <summary>
        ''' Consulta las amenazas por rango de perdida por nivel del consolidado de riesgo residual para proceso por tipo de proceso.
        ''' </summary>
        ''' <param name="datosConsulta">Datos para la consulta (idEmpresa, idEstudio, idNivel, idTipoProceso).</param>
        ''' <returns>DsRangoPerdidaEstudio</returns>
        ''' <remarks></remarks>
        Public Function ConsultarRangosDePerdidaPorNivelRRPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
            Dim daoConsolidadoRR As IDaoConsolidadoRRTipoProcesoProceso = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoProceso)
            Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
            ' Only the company id is taken from the request, and it is read from the first row,
            ' which must exist.
            Dim idEmpresa As Integer = datosConsulta.TblRangoPerdidaEstudio(0).idEmpresa

            ' The range list is per company, exactly as in the general variant, so the type filter
            ' does not remove ranges from the result.
            Dim dsDatos As DsRangoPerdidaEstudio = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
            ' This query receives the full request (company, study, level and type) and, unlike
            ' the general variant, returns the same dataset type as the range list.
            Dim dsDatos2 As DsRangoPerdidaEstudio = daoConsolidadoRR.ConsultarTotalAmenazasPorRangoPerdidaDeUnEstudioPorTipoProceso(datosConsulta)

            Dim fila As Integer = 0
            For Each row As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsDatos.TblRangoPerdidaEstudio.Rows
                For Each row2 As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsDatos2.TblRangoPerdidaEstudio
                    ' Ranges are matched by idRango with the first match winning, as in
                    ' ConsultarRangosDePerdidaPorNivelRRProceso; unmatched ranges keep the value
                    ' the range query gave them.
                    If row.idRango = row2.idRango Then
                        row.totalAmenazasPorNivel = row2.totalAmenazasPorNivel
                        Exit For
                    End If
                Next
            Next

            ' The company's range list is returned with the type-filtered counts merged in.
            Return dsDatos
        End Function

#End Region

    End Class

End Namespace
