' Consolidates residual-risk results by organizational area, either for the whole company or
' narrowed by process type (idTipoMacroproceso). Each method asks LocalizadorAccesoDatos for the
' DAOs it needs and loads a typed dataset. It then does one of three things: adds the protection
' and residual-risk descriptions that match each row's porcentajePE, reduces the rows to one per
' distinct idAmenaza before describing or counting them, or passes the query straight through. The
' per-level methods write counts of distinct threats at levels 1 to 4 onto each area row, and the
' per-range methods write counts of distinct threats onto the company's loss-range list. The only
' field is the singleton instance, so outside callers reach every method through getInstance and
' no data is kept between calls.
Imports Com.Alvozo.AccesoDatos.ConsolidadoRiesgoResidual
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Namespace GestorConsolidadoRiesgoResidual
''' <summary>
''' Keeps no query data in fields: each method builds its own DAOs and datasets, so calls do not
''' affect one another.
''' </summary>
Public Class GestorConsolidadoRRArea

#Region "attributes"
    ''' <summary>
    ''' Stays Nothing until the first getInstance call and then holds the one instance for the rest
    ''' of the process.
    ''' </summary>
    Private Shared instance As GestorConsolidadoRRArea = Nothing
#End Region

#Region "constructor"

    ''' <summary>
    ''' Private, so the only way to obtain an instance from outside is getInstance.
    ''' </summary>
    Private Sub New()

    End Sub

#End Region

#Region "methods"


    ''' <summary>
    ''' Creates the instance on the first call and returns that same object on every later call.
    ''' </summary>
    Public Shared Function getInstance() As GestorConsolidadoRRArea
        If IsNothing(instance) Then
            instance = New GestorConsolidadoRRArea
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Loads the company's area rows, then for each row looks up the descriptions that match its
    ''' porcentajePE for the same company and writes them into proteccionExistente and
    ''' riesgoResidual. The rows are changed in place and the DAO's own dataset is returned. With no
    ''' area rows, no lookup runs and the dataset comes back unchanged.
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorArea(ByVal idEmpresa As Integer) As DsAreaOrganizacional
        Dim daoConsolidadoRRGeneralArea As IDaoConsolidadoRRGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralArea)
        Dim daoProteccionExistenteRIesgoResidual As SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsConsolidadoRRAreaGeneral As DsAreaOrganizacional = daoConsolidadoRRGeneralArea.ConsultarConsolidadoRiesgoResidualGeneralPorArea(idEmpresa)
        Dim datosProteccionRiesgo As DsProteccionRiesgo
        ' One description lookup per area row, so N areas mean N extra queries.
        For Each row As DsAreaOrganizacional.TblAreaOrganizacionalRow In dsConsolidadoRRAreaGeneral.TblAreaOrganizacional
            Dim porcentajePEArea As Decimal = row.porcentajePE
            datosProteccionRiesgo = daoProteccionExistenteRIesgoResidual.ConsultarValorAndSignificadoPEPorPorcentaje(porcentajePEArea, idEmpresa)
            ' Each lookup must return at least one row; only row 0 is read and any further rows
            ' are ignored.
            row.proteccionExistente = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
            row.riesgoResidual = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
        Next
        Return dsConsolidadoRRAreaGeneral
    End Function

    ''' <summary>
    ''' Same description step as ConsultarConsolidadoRiesgoResidualGeneralPorArea, applied to the
    ''' threat-study rows the DAO returns for the company and risk category.
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
        Dim daoConsolidadoRRGeneralArea As IDaoConsolidadoRRGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralArea)
        Dim daoProteccionExistenteRIesgoResidual As SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsConsolidadoRRAreaGeneral As DsRiesgoAmenazaEstudio = daoConsolidadoRRGeneralArea.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(idEmpresa, idCategoriaRiesgo)
        Dim datosProteccionRiesgo As DsProteccionRiesgo
        For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRAreaGeneral.TblRiesgoAmenazaEstudio
            Dim porcentajePEArea As Decimal = row.porcentajePE
            datosProteccionRiesgo = daoProteccionExistenteRIesgoResidual.ConsultarValorAndSignificadoPEPorPorcentaje(porcentajePEArea, idEmpresa)
            row.proteccionExistente = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
            row.riesgoResidual = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
        Next
        Return dsConsolidadoRRAreaGeneral
    End Function

    ''' <summary>
    ''' Builds a new dataset with one row per distinct idAmenaza among the threats returned for the
    ''' area and category. Each kept row takes idAmenaza and descriptionAmenaza from the first
    ''' matching input row, takes its percentages from the worst-case query for that threat, and
    ''' takes descriptions looked up from that worst-case porcentajePE. For example, input threats
    ''' 5, 7, 5 give two rows, 5 then 7.
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio
        Dim daoConsolidadoRRGeneralArea As IDaoConsolidadoRRGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralArea)
        Dim daoProteccionExistenteRIesgoResidual As SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsPeorCasoProteccionExistente As DsRiesgoAmenazaEstudio
        ' Not initialized, so it starts at 0. Because rows are only ever appended below, it always
        ' equals the index of the row just added: 0 for the first distinct threat, 1 for the
        ' second, and so on.
        Dim indexAmenazaMuyAltaAArea As Integer
        Dim dsConsolidadoRRAreaGeneral As DsRiesgoAmenazaEstudio = daoConsolidadoRRGeneralArea.ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoria(idEmpresa, idArea, idCategoriaRiesgo)
        Dim datosProteccionRiesgo As DsProteccionRiesgo
        ' Receives the distinct threats; the DAO's dataset is only read and is not the one
        ' returned.
        Dim dsConsolidadoRRAreaGeneralTemp As New DsRiesgoAmenazaEstudio
        For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRAreaGeneral.TblRiesgoAmenazaEstudio

            Dim idAmenaza As Integer = row.idAmenaza
            Dim amenazaEncontrada As Boolean = False
            ' Runs for every input row, including repeats of a threat already kept, whose result
            ' is then not used. The query takes only company and threat, so area and category do
            ' not narrow the worst case.
            dsPeorCasoProteccionExistente = daoConsolidadoRRGeneralArea.ConsultarPeorCasoProteccionExistentePorAmenaza(idEmpresa, idAmenaza)

            ' Linear scan of the threats kept so far, so the work grows with input rows times
            ' distinct threats. A repeated idAmenaza sets the flag and the row is skipped.
            If dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio.Count > 0 Then
                For Each rowIndexTemp As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio
                    If rowIndexTemp.idAmenaza = idAmenaza Then
                        amenazaEncontrada = True
                        Exit For
                    End If
                Next
            End If

            If Not amenazaEncontrada Then
                ' Appends an empty row and then fills it by position; this matches the new row
                ' only because indexAmenazaMuyAltaAArea advances once per append.
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).idAmenaza = row.idAmenaza
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).descripcionAmenaza = row.descripcionAmenaza
                ' The worst-case result must have at least one row; only row 0 supplies
                ' porcentajePE and porcentajeRR.
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).porcentajePE = dsPeorCasoProteccionExistente.TblRiesgoAmenazaEstudio(0).porcentajePE
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).porcentajeRR = dsPeorCasoProteccionExistente.TblRiesgoAmenazaEstudio(0).porcentajeRR
                ' The description lookup uses the worst-case porcentajePE just copied, not the
                ' percentage of the input row.
                datosProteccionRiesgo = daoProteccionExistenteRIesgoResidual.ConsultarValorAndSignificadoPEPorPorcentaje(dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).porcentajePE, idEmpresa)
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).proteccionExistente = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).riesgoResidual = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
                indexAmenazaMuyAltaAArea += 1
            End If

        Next
        Return dsConsolidadoRRAreaGeneralTemp
    End Function

    ''' <summary>
    ''' Process-type version of ConsultarConsolidadoRiesgoResidualGeneralPorArea: the DAO also
    ''' filters by idTipoMacroproceso, and the same per-row description lookup follows.
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsAreaOrganizacional
        Dim daoConsolidadoRRTipoProcesoArea As IDaoConsolidadoRRTipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoArea)
        Dim daoProteccionExistenteRIesgoResidual As SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsConsolidadoRRAreaGeneral As DsAreaOrganizacional = daoConsolidadoRRTipoProcesoArea.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(idEmpresa, idTipoMacroproceso)
        Dim datosProteccionRiesgo As DsProteccionRiesgo
        For Each row As DsAreaOrganizacional.TblAreaOrganizacionalRow In dsConsolidadoRRAreaGeneral.TblAreaOrganizacional
            Dim porcentajePEArea As Decimal = row.porcentajePE
            datosProteccionRiesgo = daoProteccionExistenteRIesgoResidual.ConsultarValorAndSignificadoPEPorPorcentaje(porcentajePEArea, idEmpresa)
            row.proteccionExistente = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
            row.riesgoResidual = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
        Next
        Return dsConsolidadoRRAreaGeneral
    End Function

    ''' <summary>
    ''' Passes the whole input dataset to the DAO as the query, then adds descriptions to each
    ''' returned row. The company used for every lookup is read from row 0 of the input, so the
    ''' input must have at least one row.
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Dim daoConsolidadoRRTipoProcesoArea As IDaoConsolidadoRRTipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoArea)
        Dim daoProteccionExistenteRIesgoResidual As SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsConsolidadoRRAreaGeneral As DsRiesgoAmenazaEstudio = daoConsolidadoRRTipoProcesoArea.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(datosConsulta)
        Dim datosProteccionRiesgo As DsProteccionRiesgo
        For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRAreaGeneral.TblRiesgoAmenazaEstudio
            Dim porcentajePEArea As Decimal = row.porcentajePE
            ' idEmpresa is read from the input again on each pass; later input rows never change
            ' the company used.
            datosProteccionRiesgo = daoProteccionExistenteRIesgoResidual.ConsultarValorAndSignificadoPEPorPorcentaje(porcentajePEArea, datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa)
            row.proteccionExistente = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
            row.riesgoResidual = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
        Next
        Return dsConsolidadoRRAreaGeneral
    End Function

    ''' <summary>
    ''' Process-type version of
    ''' ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza: same dedup by
    ''' idAmenaza and worst-case copy, with company and process type taken from input row 0.
    ''' </summary>
    Public Function ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(ByVal datosConsulta As DsRiesgoAmenazaEstudio) As DsRiesgoAmenazaEstudio
        Dim daoConsolidadoRRTipoProcesoArea As IDaoConsolidadoRRTipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoArea)
        Dim daoProteccionExistenteRIesgoResidual As SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsPeorCasoProteccionExistente As DsRiesgoAmenazaEstudio
        Dim dsConsolidadoRRAreaGeneralTemp As New DsRiesgoAmenazaEstudio
        Dim datosProteccionRiesgo As DsProteccionRiesgo
        Dim idAmenaza As Integer
        Dim idEmpresa As Integer = datosConsulta.TblRiesgoAmenazaEstudio(0).idEmpresa
        Dim idTipoMacroproceso As Integer = datosConsulta.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso
        ' Index of the next appended row; it matches the new row's position because appends happen
        ' only in the branch that also increments it.
        Dim indexAmenazaMuyAltaAArea As Integer = 0
        ' The whole input dataset is the query filter here, while only its row 0 feeds the company
        ' and process type used below.
        Dim dsConsolidadoRRAreaGeneral As DsRiesgoAmenazaEstudio = daoConsolidadoRRTipoProcesoArea.ConsultarAmenazasDeConsolidadoRRPorAreaAndCategoriaPorTipoProceso(datosConsulta)
        For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRAreaGeneral.TblRiesgoAmenazaEstudio

            idAmenaza = row.idAmenaza
            Dim amenazaEncontrada As Boolean = False
            ' The worst case per threat is narrowed by company and process type. As in the
            ' company-wide version, it is fetched even for threats already kept.
            dsPeorCasoProteccionExistente = daoConsolidadoRRTipoProcesoArea.ConsultarPeorCasoProteccionExistentePorAmenaza(idEmpresa, idTipoMacroproceso, idAmenaza)

            If dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio.Count > 0 Then
                For Each rowIndexTemp As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio
                    If rowIndexTemp.idAmenaza = idAmenaza Then
                        amenazaEncontrada = True
                        Exit For
                    End If
                Next
            End If

            If Not amenazaEncontrada Then
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).idAmenaza = row.idAmenaza
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).descripcionAmenaza = row.descripcionAmenaza
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).porcentajePE = dsPeorCasoProteccionExistente.TblRiesgoAmenazaEstudio(0).porcentajePE
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).porcentajeRR = dsPeorCasoProteccionExistente.TblRiesgoAmenazaEstudio(0).porcentajeRR
                datosProteccionRiesgo = daoProteccionExistenteRIesgoResidual.ConsultarValorAndSignificadoPEPorPorcentaje(dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).porcentajePE, idEmpresa)
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).proteccionExistente = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
                dsConsolidadoRRAreaGeneralTemp.TblRiesgoAmenazaEstudio(indexAmenazaMuyAltaAArea).riesgoResidual = datosProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
                indexAmenazaMuyAltaAArea += 1
            End If
        Next
        Return dsConsolidadoRRAreaGeneralTemp
    End Function

#Region "RangosDePerdidaPorNivel"

    ''' <summary>
    ''' For each area row in the company totals, collects the area's distinct threats with the level
    ''' of each, counts those at levels 1 to 4, and writes the counts and the matching idNivel
    ''' columns back onto that area row. The DAO's totals dataset is changed in place and returned.
    ''' An area with no threats gets all four totals set to 0.
    ''' </summary>
    Public Function ConsultarAmenazasPorNivelRRArea(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
        Dim daoConsolidadoRRGeneralArea As IDaoConsolidadoRRGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralArea)
        Dim daoConsolidadoRRGeneralCategoria As IDaoConsolidadoRRGeneralCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralCategoria)
        Dim dsConsolidadoRRTotalAmenazas As DsRangoPeridaPerfil = daoConsolidadoRRGeneralArea.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorArea(idEmpresa)
        Dim dsConsolidadoRRGeneralArea As DsEstudioAmenazaArea
        Dim dsRangoPerdidaPerfilArea As DsRangoPeridaPerfil
        Dim idArea As Integer
        Dim idAmenaza As Integer
        Dim nivelRiesgo As Integer
        For Each row As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsConsolidadoRRTotalAmenazas.TblRangoPerdidaPerfil

            idArea = row.idArea
            ' The threats of each area are fetched by area and company, one query per area row.
            dsConsolidadoRRGeneralArea = daoConsolidadoRRGeneralArea.ConsultarAmenazasAsociadasAArea(idArea, idEmpresa)
            ' Index and temp list are recreated for every area, so counts never carry over from
            ' one area to the next.
            Dim indexAmenazas As Integer = 0
            Dim dsRangoPerdidaPerfilAreaTemp As New DsRangoPeridaPerfil
            For Each rowAreaOrg As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsConsolidadoRRGeneralArea.TblEstudioAmenazaArea

                idAmenaza = rowAreaOrg.idAmenaza
                Dim amenazaEncontrada As Boolean = False
                ' Level query for threat and area. It runs for every threat row, including
                ' repeats, but only the first occurrence's level is stored.
                dsRangoPerdidaPerfilArea = daoConsolidadoRRGeneralArea.ConsultarNivelRiesgoPorAmenazaAndArea(idAmenaza, idArea)

                If dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.Count > 0 Then
                    For Each rowIndexTemp As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                        If rowIndexTemp.idAmenaza = idAmenaza Then
                            amenazaEncontrada = True
                            Exit For
                        End If
                    Next
                End If

                If Not amenazaEncontrada Then
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idArea = idArea
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idAmenaza = idAmenaza
                    ' The level result must have at least one row; row 0 gives the threat's
                    ' idNivel.
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idNivel = dsRangoPerdidaPerfilArea.TblRangoPerdidaPerfil(0).idNivel
                    indexAmenazas += 1
                End If
            Next

            Dim totalAmenazasAlto As Integer = 0
            Dim totalAmenazasAceptable As Integer = 0
            Dim totalAmenazasMuyAlto As Integer = 0
            Dim totalAmenazasGrave As Integer = 0

            For Each rowPerfilArea As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                nivelRiesgo = rowPerfilArea.idNivel
                ' Levels 1 to 4 are counted. A threat with any other level stays in the temp list
                ' but adds to no total. For example, distinct threats with levels 1, 2, 2, 3 and 4
                ' give MuyAlto 1, Alto 2, Aceptable 1 and Grave 1.
                If nivelRiesgo = 1 Then
                    totalAmenazasMuyAlto += 1
                    ' idNivelMa receives 1 only when some threat is at level 1; otherwise it keeps
                    ' the value loaded by the DAO. The other three idNivel columns follow the same
                    ' rule.
                    row.idNivelMa = rowPerfilArea.idNivel
                ElseIf nivelRiesgo = 2 Then
                    totalAmenazasAlto += 1
                    row.idNivelAl = rowPerfilArea.idNivel
                ElseIf nivelRiesgo = 3 Then
                    totalAmenazasAceptable += 1
                    row.idNivelAc = rowPerfilArea.idNivel
                ElseIf nivelRiesgo = 4 Then
                    totalAmenazasGrave += 1
                    row.idNivelGr = rowPerfilArea.idNivel
                End If
            Next
            ' The totals are written once per area, after every distinct threat has been counted.
            row.totalAmenazasMuyAlto = totalAmenazasMuyAlto
            row.totalAmenazasAlto = totalAmenazasAlto
            row.totalAmenazasAceptable = totalAmenazasAceptable
            row.totalAmenazasGrave = totalAmenazasGrave
        Next
        Return dsConsolidadoRRTotalAmenazas
    End Function

    ''' <summary>
    ''' Counts, for one area and level, how many distinct threats fall in each of the company's loss
    ''' ranges, and writes each count into totalAmenazasPorNivel of the range list that is returned.
    ''' idNivel is used only to filter the DAO query.
    ''' </summary>
    Public Function ConsultarRangosDePerdidaPorNivelRRArea(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
        Dim daoConsolidadoRRGeneralArea As IDaoConsolidadoRRGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralArea)
        Dim daoRangoPeridaPerfil As AccesoDatos.ConfiguracionElementoSGR.IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        ' The company's loss-range list. It is both the counting target and the return value.
        Dim dsRangosPerdida As DsRangoPerdidaEstudio = daoRangoPeridaPerfil.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
        ' Threat rows for the area and level; the same threat can appear more than once.
        Dim dsConsolidadoRRGeneralArea As DsRangoPerdidaEstudio = daoConsolidadoRRGeneralArea.ConsultarRangosDePerdidaPorAreaAndNivel(idEmpresa, idArea, idNivel)
        ' Holds one row per distinct threat, with the idRango of its first occurrence.
        Dim dsRangoPerdidaPerfilAreaTemp As New DsRangoPeridaPerfil
        Dim indexAmenazas As Integer = 0
        Dim idAmenaza As Integer
        Dim indexRangos As Integer = 0
        For Each row As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsConsolidadoRRGeneralArea.TblRangoPerdidaEstudio

            idAmenaza = row.idAmenaza
            Dim amenazaEncontrada As Boolean = False

            If dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.Count > 0 Then
                For Each rowIndexTemp As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                    If rowIndexTemp.idAmenaza = idAmenaza Then
                        amenazaEncontrada = True
                        Exit For
                    End If
                Next
            End If

            If Not amenazaEncontrada Then
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idArea = idArea
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idAmenaza = idAmenaza
                ' A later row for the same threat with a different idRango is ignored, so each
                ' threat counts in a single range.
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idRango = row.idRango
                indexAmenazas += 1
            End If

            ' The recount runs after every input row; since the temp list only grows, the last
            ' pass sets the final values. A range with no matching threat is never assigned and
            ' keeps the value the DAO loaded. Example: rows (threat 1, range 10), (threat 2, range
            ' 10), (threat 1, range 11) give range 10 a count of 2 and leave range 11 untouched.
            For Each rowRangoPerdida As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangosPerdida.TblRangoPerdidaEstudio

                Dim totalAmenazasEnUnRango As Integer = 0
                For Each rowRangoPerdidaPerfilTemp As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                    If rowRangoPerdidaPerfilTemp.idRango = rowRangoPerdida.idRango Then
                        totalAmenazasEnUnRango += 1
                        ' Assigned on every match, so after the inner loop it holds the full count
                        ' for that range.
                        rowRangoPerdida.totalAmenazasPorNivel = totalAmenazasEnUnRango
                    End If
                Next
            Next
        Next
        ' With no threat rows, the range list is returned exactly as loaded.
        Return dsRangosPerdida
    End Function

    ''' <summary>
    ''' Hands the query dataset straight to the DAO and returns its result unchanged.
    ''' </summary>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRArea(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
        Dim daoConsolidadoRRGeneralArea As IDaoConsolidadoRRGeneralArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRGeneralArea)
        Return daoConsolidadoRRGeneralArea.ConsultarDatosDeAmenazaPorAreaNivelAndRango(datosConsulta)
    End Function

#End Region

#Region "RangosDePerdidaPorNivelPorTipoProceso"

    ''' <summary>
    ''' Process-type variant of the per-level count.
    ''' </summary>
    Public Function ConsultarAmenazasPorNivelRRPorTipoProcesoArea(ByVal idEmpresa As Integer, ByVal idTipoMacroproceso As Integer) As DsRangoPeridaPerfil
        ' Same flow as ConsultarAmenazasPorNivelRRArea, but each query is narrowed by
        ' idTipoMacroproceso.
        Dim daoConsolidadoRRTipoProcesoArea As IDaoConsolidadoRRTipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoArea)
        Dim dsConsolidadoRRTotalAmenazas As DsRangoPeridaPerfil = daoConsolidadoRRTipoProcesoArea.ConsultarTotalDeAmenazasDeUnEstudioPorIdEmpresaPerfilPorTipoProcesoArea(idEmpresa, idTipoMacroproceso)
        Dim dsConsolidadoRRTipoProcesoArea As DsEstudioAmenazaArea
        Dim dsRangoPerdidaPerfilArea As DsRangoPeridaPerfil
        Dim idArea As Integer
        Dim idAmenaza As Integer
        Dim nivelRiesgo As Integer
        For Each row As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsConsolidadoRRTotalAmenazas.TblRangoPerdidaPerfil

            idArea = row.idArea
            ' The threats of each area are fetched by area and process type; idEmpresa is not
            ' passed to this query.
            dsConsolidadoRRTipoProcesoArea = daoConsolidadoRRTipoProcesoArea.ConsultarAmenazasAsociadasAAreaPorTipoProceso(idArea, idTipoMacroproceso)
            Dim indexAmenazas As Integer = 0
            Dim dsRangoPerdidaPerfilAreaTemp As New DsRangoPeridaPerfil
            For Each rowTipoProceso As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsConsolidadoRRTipoProcesoArea.TblEstudioAmenazaArea

                idAmenaza = rowTipoProceso.idAmenaza
                Dim amenazaEncontrada As Boolean = False
                ' Level lookup by threat, area and process type; as in the company-wide version,
                ' only the first occurrence of a threat keeps its level.
                dsRangoPerdidaPerfilArea = daoConsolidadoRRTipoProcesoArea.ConsultarNivelRiesgoPorAmenazaAndAreaAndTipoProceso(idAmenaza, idArea, idTipoMacroproceso)

                If dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.Count > 0 Then
                    For Each rowIndexTemp As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                        If rowIndexTemp.idAmenaza = idAmenaza Then
                            amenazaEncontrada = True
                            Exit For
                        End If
                    Next
                End If

                If Not amenazaEncontrada Then
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idArea = idArea
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idAmenaza = idAmenaza
                    dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idNivel = dsRangoPerdidaPerfilArea.TblRangoPerdidaPerfil(0).idNivel
                    indexAmenazas += 1
                End If
            Next

            ' These three are Object, so each += and the later assignments into the typed row
            ' columns are resolved at run time. They still hold whole counts, just like the
            ' Integer one.
            Dim totalAmenazasAlto As Object = 0
            Dim totalAmenazasAceptable As Object = 0
            Dim totalAmenazasGrave As Object = 0
            Dim totalAmenazasMuyAlto As Integer = 0

            For Each rowPerfilArea As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                nivelRiesgo = rowPerfilArea.idNivel
                ' Levels outside 1 to 4 add to no total and set no idNivel field.
                Select Case nivelRiesgo
                    Case 1 'Muy Alto
                        totalAmenazasMuyAlto += 1
                        row.idNivelMa = rowPerfilArea.idNivel
                    Case 2 'Alto
                        totalAmenazasAlto += 1
                        row.idNivelAl = rowPerfilArea.idNivel
                    Case 3 'Aceptable
                        totalAmenazasAceptable += 1
                        row.idNivelAc = rowPerfilArea.idNivel
                    Case 4 'Grave
                        totalAmenazasGrave += 1
                        row.idNivelGr = rowPerfilArea.idNivel
                End Select
            Next

            ' Written once per area after counting; an area without threats gets 0 in all four
            ' totals.
            row.totalAmenazasMuyAlto = totalAmenazasMuyAlto
            row.totalAmenazasAlto = totalAmenazasAlto
            row.totalAmenazasAceptable = totalAmenazasAceptable
            row.totalAmenazasGrave = totalAmenazasGrave
        Next
        Return dsConsolidadoRRTotalAmenazas
    End Function

    ''' <summary>
    ''' Process-type version of ConsultarRangosDePerdidaPorNivelRRArea. Company and area come from
    ''' row 0 of the input, which must have at least one row, and the whole input is the DAO filter.
    ''' </summary>
    Public Function ConsultarRangosDePerdidaPorNivelRRAreaPorTipoProceso(ByVal datosConsulta As DsRangoPerdidaEstudio) As DsRangoPerdidaEstudio
        Dim daoConsolidadoRRTipoProcesoArea As IDaoConsolidadoRRTipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoArea)
        Dim daoRangoPeridaPerfil As AccesoDatos.ConfiguracionElementoSGR.IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        Dim idEmpresa As Integer = datosConsulta.TblRangoPerdidaEstudio(0).idEmpresa
        Dim idArea As Integer = datosConsulta.TblRangoPerdidaEstudio(0).idArea
        Dim dsRangosPerdida As DsRangoPerdidaEstudio = daoRangoPeridaPerfil.ConsultarRangoPerdidasPoridEmpresaAndNivelRiesgo(idEmpresa)
        ' The DAO receives the full input, so any further filter values it carries, such as the
        ' process type, apply here.
        Dim dsConsolidadoRRTipoProcesoArea As DsRangoPerdidaEstudio = daoConsolidadoRRTipoProcesoArea.ConsultarRangosDePerdidaPorAreaAndNivelPorTipoProceso(datosConsulta)
        Dim dsRangoPerdidaPerfilAreaTemp As New DsRangoPeridaPerfil
        Dim indexAmenazas As Integer = 0
        Dim idAmenaza As Integer
        Dim indexRangos As Integer = 0
        For Each row As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsConsolidadoRRTipoProcesoArea.TblRangoPerdidaEstudio

            idAmenaza = row.idAmenaza
            Dim amenazaEncontrada As Boolean = False

            If dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.Count > 0 Then
                For Each rowIndexTemp As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                    If rowIndexTemp.idAmenaza = idAmenaza Then
                        amenazaEncontrada = True
                        Exit For
                    End If
                Next
            End If

            If Not amenazaEncontrada Then
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)
                ' Every temp row takes the area from input row 0; only idAmenaza and idRango
                ' affect the counts.
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idArea = idArea
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idAmenaza = idAmenaza
                dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil(indexAmenazas).idRango = row.idRango
                indexAmenazas += 1
            End If

            ' The same recount as the company-wide version: the final pass decides each range's
            ' total, and ranges with no match keep their loaded value.
            For Each rowRangoPerdida As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRangosPerdida.TblRangoPerdidaEstudio

                Dim totalAmenazasEnUnRango As Integer = 0
                For Each rowRangoPerdidaPerfilTemp As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In dsRangoPerdidaPerfilAreaTemp.TblRangoPerdidaPerfil
                    If rowRangoPerdidaPerfilTemp.idRango = rowRangoPerdida.idRango Then
                        totalAmenazasEnUnRango += 1
                        rowRangoPerdida.totalAmenazasPorNivel = totalAmenazasEnUnRango
                    End If
                Next
            Next
        Next
        ' The company's range list is returned with the counts written into it.
        Return dsRangosPerdida
    End Function

    ''' <summary>
    ''' Process-type pass-through: the DAO answers the query directly, with no extra processing.
    ''' </summary>
    Public Function ConsultarAmenazasRangosDePerdidaPorNivelRRPorTipoProcesoArea(ByVal datosConsulta As DsRangoPeridaPerfil) As DsRangoPeridaPerfil
        Dim daoConsolidadoRRTipoProcesoArea As IDaoConsolidadoRRTipoProcesoArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoConsolidadoRRTipoProcesoArea)
        Return daoConsolidadoRRTipoProcesoArea.ConsultarDatosDeAmenazaPorAreaNivelAndRangoPorTipoProceso(datosConsulta)
    End Function

#End Region

#End Region


End Class
End Namespace
