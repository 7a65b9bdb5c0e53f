' Builds consolidated inherent-risk views of a company's processes (studies) for the business
' layer. Each query obtains its DAOs from LocalizadorAccesoDatos on every call, reads the
' consolidated rows, and then fills in each row's risk meaning and color by looking up the
' inherent-risk configuration that matches the row's risk value and company. The profile methods
' count each study's threats at four risk levels, with one DAO query per level. The loss-range
' methods group one study's threats at a single level into the company's final loss ranges. The
' class is a lazily created singleton and keeps no other shared state.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio


Namespace GestorConsolidadoRiesgoInherente
Public Class GestorConsolidadoRIProceso
    ''' <summary>
    ''' Created on the first getInstance call and reused afterwards; no other field exists, so one
    ''' instance serves every caller.
    ''' </summary>
    Private Shared instance As GestorConsolidadoRIProceso = Nothing

    ''' <summary>
    ''' Private so that callers can only get the object through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Creates the instance only when none exists yet; later calls return the same object.
    ''' </summary>
    Public Shared Function getInstance() As GestorConsolidadoRIProceso
        If IsNothing(instance) Then
            instance = New GestorConsolidadoRIProceso()
        End If
        Return instance
    End Function

#Region "Consolidado Riesgo Inherente General"

    ''' <summary>
    ''' Returns the company's studies with their consolidated inherent risk. It then enriches each
    ''' row in place with the configured risk id, description and color for that row's
    ''' valorRiesgoInherente and idEmpresa.
    ''' </summary>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(ByVal idEmpresa As Integer) As DsEstudio
        Dim daoConsolidadoRiesgoInherente As AccesoDatos.ConsolidadoRiesgoInherente.IDaoConsolidadoRIGeneralProceso = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoConsolidadoRIGeneralProceso)
        Dim dsEstudio As DsEstudio = daoConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa)
        Dim daoRIConfiguracion As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsRiesgo As DsRiesgoInherente
        Dim row As DsEstudio.TblEstudioRow
        ' Only column values are edited here and no rows are added or removed, so it is fine to
        ' iterate Rows directly.
        For Each row In dsEstudio.TblEstudio.Rows
            dsRiesgo = daoRIConfiguracion.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(row.valorRiesgoInherente, row.idEmpresa)
            ' Takes the first configuration row only. The lookup must return at least one row for
            ' every risk value present, otherwise index 0 fails.
            row.idRiesgoInherenteEmpresa = dsRiesgo.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
            row.significadoRiesgoInherente = dsRiesgo.TblRiesgoInherente(0).descripcion
            row.colorNivel = dsRiesgo.TblRiesgoInherente(0).colorNivel
        Next
        Return dsEstudio
    End Function

    ''' <summary>
    ''' Same enrichment as the general query, but the rows are the risk categories of one study. The
    ''' company for each lookup comes from each row, not from a parameter.
    ''' </summary>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(ByVal idEstudio As Integer) As DsCategoriaRiesgo
        Dim daoConsolidadoRiesgoInherente As AccesoDatos.ConsolidadoRiesgoInherente.IDaoConsolidadoRIGeneralProceso = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoConsolidadoRIGeneralProceso)
        Dim daoRIConfiguracion As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsEstudioCategoria As DsCategoriaRiesgo = daoConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(idEstudio)

        Dim dsRiesgo As DsRiesgoInherente
        Dim row As DsCategoriaRiesgo.TblCategoriaRiesgoRow
        For Each row In dsEstudioCategoria.TblCategoriaRiesgo
            dsRiesgo = daoRIConfiguracion.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(row.valorRiesgoInherente, row.idEmpresa)
            row.idRiesgoInherenteEmpresa = dsRiesgo.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
            row.significadoRiesgoInherente = dsRiesgo.TblRiesgoInherente(0).descripcion
            row.colorNivel = dsRiesgo.TblRiesgoInherente(0).colorNivel
        Next
        Return dsEstudioCategoria
    End Function

    ''' <summary>
    ''' Threat-level rows for one study category. The risk value comes from the riesgoInherente
    ''' column, and only the description and color are copied here; idRiesgoInherenteEmpresa is left
    ''' as the DAO returned it.
    ''' </summary>
    Public Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
        Dim daoConsolidadoRiesgoInherente As AccesoDatos.ConsolidadoRiesgoInherente.IDaoConsolidadoRIGeneralProceso = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoConsolidadoRIGeneralProceso)
        Dim daoRIConfiguracion As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsEstudioAmenaza As DsEstudioAmenaza = daoConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(idEstudioCategoria)

        Dim dsRiesgo As DsRiesgoInherente
        Dim row As DsEstudioAmenaza.TblEstudioAmenazaRow
        For Each row In dsEstudioAmenaza.TblEstudioAmenaza
            dsRiesgo = daoRIConfiguracion.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(row.riesgoInherente, row.idEmpresa)
            row.significadoRiesgoInherente = dsRiesgo.TblRiesgoInherente(0).descripcion
            row.colorNivel = dsRiesgo.TblRiesgoInherente(0).colorNivel
        Next
        Return dsEstudioAmenaza
    End Function

#End Region

#Region "Consolidado Riesgo Inherente Tipo Proceso"
    ''' <summary>
    ''' Same as the general study consolidation but limited to one process type. It calls the
    ''' tipo-proceso DAO with idTipoProceso first and then idEmpresa, and enriches every row from
    ''' the first matching configuration row.
    ''' </summary>
    Public Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsEstudio
        Dim daoConsolidadoRiesgoInherente As AccesoDatos.ConsolidadoRiesgoInherente.IDaoConsolidadoRITipoProcesoProceso = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoProceso)
        Dim dsEstudio As DsEstudio = daoConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(idTipoProceso, idEmpresa)
        Dim daoRIConfiguracion As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsRiesgo As DsRiesgoInherente
        Dim row As DsEstudio.TblEstudioRow
        For Each row In dsEstudio.TblEstudio.Rows
            dsRiesgo = daoRIConfiguracion.ConsultarRiesgoInherentePorValorRiesgoInherenteAndIdEmpresa(row.valorRiesgoInherente, row.idEmpresa)
            row.idRiesgoInherenteEmpresa = dsRiesgo.TblRiesgoInherente(0).idRiesgoInherenteEmpresa
            row.significadoRiesgoInherente = dsRiesgo.TblRiesgoInherente(0).descripcion
            row.colorNivel = dsRiesgo.TblRiesgoInherente(0).colorNivel
        Next
        Return dsEstudio
    End Function

#End Region

#Region "Perfiles riesgo Inherente"
    ''' <summary>
    ''' Reuses the general study consolidation without the color/description enrichment, because the
    ''' profile only needs each study's id, name and total threat count.
    ''' </summary>
    Public Function ConsultarPerfilDeRiesgoInherenteGeneralPorProceso(ByVal idEmpresa As Integer) As DsRangoPeridaPerfil
        Dim daoConsolidadoRiesgoInherente As AccesoDatos.ConsolidadoRiesgoInherente.IDaoConsolidadoRIGeneralProceso = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoConsolidadoRIGeneralProceso)

        Dim dsEstudio As DsEstudio = daoConsolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(idEmpresa)

        Dim dsPerfilRiesgoInherente As DsRangoPeridaPerfil = ObtenerPerfilRiesgoDeAmenazasAsociadasAEstudios(dsEstudio)
        Return dsPerfilRiesgoInherente

    End Function


    ''' <summary>
    ''' Builds one profile row per input study, in the same order, holding the study's total threats
    ''' and its threat counts per risk level. Each count is the number of rows returned by
    ''' ConsultarAmenazasConNivelDeRiesgoPorIdEstudio for that study and level, so n studies cost
    ''' 4·n DAO queries. For example, two studies give two output rows and eight queries.
    ''' </summary>
    Public Function ObtenerPerfilRiesgoDeAmenazasAsociadasAEstudios(ByVal procesos As DsEstudio) As DsRangoPeridaPerfil

        Dim daoRIConfiguracion As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoInherente)
        Dim dsAmenaza As DsEstudioAmenaza
        ' i starts at 0 and tracks the index of the row just appended. This works because
        ' dsRangoPeridaPerfil begins empty and each pass adds exactly one row. The four counters
        ' are overwritten for every study rather than accumulated.
        Dim i As Integer, ALTO As Integer = 0, GRAVE As Integer = 0, ACEPTABLE As Integer = 0, MUYALTO As Integer = 0
        Dim dsRangoPeridaPerfil As New DsRangoPeridaPerfil

        ' The typed table is cast to DataTable to walk its Rows, and each element is cast back to
        ' the typed row. An empty input yields an empty result with no DAO calls.
        For Each row As DsEstudio.TblEstudioRow In CType(procesos.TblEstudio, DataTable).Rows
            ' A blank row is added first and then filled through Item(i), so its columns are set
            ' after it is already in the table.
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.AddTblRangoPerdidaPerfilRow(dsRangoPeridaPerfil.TblRangoPerdidaPerfil.NewTblRangoPerdidaPerfilRow)

            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).idEstudio = row.idEstudio
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).nombreEstudio = row.nombreEstudio
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).totalAmenazas = row.TotalAmenazas

            ' Level 1 is stored in idNivelMa beside the totalAmenazasMuyAlto count. The following
            ' blocks pair level 4 with Gr/Grave, level 2 with Al/Alto and level 3 with
            ' Ac/Aceptable.
            dsAmenaza = daoRIConfiguracion.ConsultarAmenazasConNivelDeRiesgoPorIdEstudio(row.idEstudio, 1)
            MUYALTO = dsAmenaza.TblEstudioAmenaza.Count
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).idNivelMa = 1
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasMuyAlto = MUYALTO


            dsAmenaza = daoRIConfiguracion.ConsultarAmenazasConNivelDeRiesgoPorIdEstudio(row.idEstudio, 4)
            GRAVE = dsAmenaza.TblEstudioAmenaza.Count
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).idNivelGr = 4
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasGrave = GRAVE

            dsAmenaza = daoRIConfiguracion.ConsultarAmenazasConNivelDeRiesgoPorIdEstudio(row.idEstudio, 2)
            ALTO = dsAmenaza.TblEstudioAmenaza.Count
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).idNivelAl = 2
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasAlto = ALTO

            dsAmenaza = daoRIConfiguracion.ConsultarAmenazasConNivelDeRiesgoPorIdEstudio(row.idEstudio, 3)
            ACEPTABLE = dsAmenaza.TblEstudioAmenaza.Count
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).idNivelAc = 3
            dsRangoPeridaPerfil.TblRangoPerdidaPerfil.Item(i).totalAmenazasAceptable = ACEPTABLE

            i += 1
        Next

        Return dsRangoPeridaPerfil
    End Function


    ''' <summary>
    ''' Profile restricted to one process type. This method takes idEmpresa first, but the DAO call
    ''' below receives idTipoProceso first, so the argument order differs between the two methods.
    ''' </summary>
    Public Function ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorProceso(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer) As DsRangoPeridaPerfil
        Dim daoConsolidadoRiesgoInherente As AccesoDatos.ConsolidadoRiesgoInherente.IDaoConsolidadoRITipoProcesoProceso = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoConsolidadoRITipoProcesoProceso)

        Dim dsEstudio As DsEstudio = daoConsolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(idTipoProceso, idEmpresa)

        Dim dsPerfilRiesgoInherente As DsRangoPeridaPerfil = ObtenerPerfilRiesgoDeAmenazasAsociadasAEstudios(dsEstudio)
        Return dsPerfilRiesgoInherente

    End Function
#End Region

#Region "Rangos Pérdida"

    ''' <summary>
    ''' For one study and one risk level, counts how many of the study's threats fall in each of the
    ''' company's final loss ranges. The output has one row per range, including ranges with zero
    ''' threats.
    ''' </summary>
    Public Function ConsultarRangosDePerdidaPorNivelRiesgoInherenteProceso(ByVal idEstudio As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio
        Dim daoEstudio As AccesoDatos.SistemaGestionRiesgos.IDaoEstudio = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudio)
        Dim dsEstudio As DsEstudio = daoEstudio.ConsultarEstudioPoridEstudio(idEstudio)
        Dim i As Integer = 0
        ' The company is read from the study itself. The study id must exist, otherwise index 0
        ' fails.
        Dim idEmpresa As Integer = dsEstudio.TblEstudio(0).idEmpresa



        Dim daoRangoPerdida As AccesoDatos.ConfiguracionElementoSGR.IDaoRangoPerdida = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoRangoPerdida)
        Dim dsRangoPerdida As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresa(idEmpresa, Enumeracion.EnumTipoRangoPerdida.Final)

        Dim daoRIConfiguracion As AccesoDatos.ConfiguracionElementoSGR.IDaoRiesgoInherente = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoRiesgoInherente)
        ' Threats are fetched once for the requested level and then rescanned for every range, so
        ' the work grows as ranges × threats.
        Dim dsAmenaza As DsEstudioAmenaza = daoRIConfiguracion.ConsultarAmenazasConNivelDeRiesgoPorIdEstudio(idEstudio, idNivel)
        Dim dsRangoPerdidaEstudio As New DsRangoPerdidaEstudio
        Dim cantidadAmenazasPorNivel As Integer
        ' Example: ranges A and B, and threats tagged A, A, B and C give A=2 and B=1. The C threat
        ' appears in no output row because only the company's final ranges are iterated.
        For Each row As DsRangoPerdida.TblRangoPerdidaRow In CType(dsRangoPerdida.TblRangoPerdida, DataTable).Rows
            cantidadAmenazasPorNivel = 0
            For Each rowAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In CType(dsAmenaza.TblEstudioAmenaza, DataTable).Rows
                If rowAmenaza.idRango = row.idRango Then
                    cantidadAmenazasPorNivel = cantidadAmenazasPorNivel + 1
                End If
            Next
            ' As in the profile builder, i indexes the row just appended to the initially empty
            ' result table.
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.AddTblRangoPerdidaEstudioRow(dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.NewTblRangoPerdidaEstudioRow)
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).idRango = row.idRango
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).valorInicial = row.valorInicial
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).valorFinal = row.valorFinal
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).totalAmenazasPorNivel = cantidadAmenazasPorNivel
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).idNivel = idNivel
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).idEstudio = idEstudio
            ' idArea and idCategoriaRiesgo are set to 0 because these totals are per study and not
            ' split by area or category.
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).idArea = 0
            dsRangoPerdidaEstudio.TblRangoPerdidaEstudio.Item(i).idCategoriaRiesgo = 0
            i = i + 1
        Next

        Return dsRangoPerdidaEstudio
    End Function

    ''' <summary>
    ''' Passes straight through to the general consolidation DAO to list the threats behind one
    ''' range/level/study cell, with no enrichment.
    ''' </summary>
    Public Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer) As DsEstudioAmenaza
        Dim daoConsolidadoRiesgoInherente As AccesoDatos.ConsolidadoRiesgoInherente.IDaoConsolidadoRIGeneralProceso = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoConsolidadoRIGeneralProceso)
        Return daoConsolidadoRiesgoInherente.ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(idRango, idNivel, idEstudio)
    End Function

#End Region

End Class
End Namespace
