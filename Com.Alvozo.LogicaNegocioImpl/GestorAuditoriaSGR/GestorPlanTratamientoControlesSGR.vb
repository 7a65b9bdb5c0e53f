' Builds the audit views of amenaza rows and their treatment actions for control-compliance
' audits. The plain lookups pass straight to an IDaoAccionTratamientoControlSGR obtained from
' LocalizadorAccesoDatos. Three methods do more work: they fetch a list of amenaza rows, query the
' actions for each row's idPlanMejoramientoAmenaza one at a time, and derive a completion flag or
' a labelled description for that row. All callers share one instance reached through getInstance.
' No method keeps state between calls, so the calls can come in any order.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR

Namespace GestorAuditoriaSGR

    ''' <summary>
    ''' Lazily created single instance. The constructor is private, so getInstance is the only way
    ''' to get an object; it creates the instance on its first call and returns that same object
    ''' afterwards.
    ''' </summary>
    Public Class GestorPlanTratamientoControlesSGR
        Private Shared instance As GestorPlanTratamientoControlesSGR = Nothing
        Private Sub New()
        End Sub

        Public Shared Function getInstance() As GestorPlanTratamientoControlesSGR
            If (IsNothing(instance)) Then
                instance = New GestorPlanTratamientoControlesSGR
            End If
            Return instance
        End Function

        ''' <summary>
        ''' The DAO service is looked up again through LocalizadorAccesoDatos on every call rather
        ''' than held in a field, and the same is true of each method below.
        ''' </summary>
        Public Function ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
            Dim DaoAccionTratamientoControlSGR As IDaoAccionTratamientoControlSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamientoControlSGR)
            Return DaoAccionTratamientoControlSGR.ConsultarAmenazasConPENoApropiadaEnAuditoriaCumplControles(idEstudio)
        End Function

        Public Function ConsultarValorProteccionAmenazaParaAuditoria(ByVal idEstudioAmenaza As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
            Dim DaoAccionTratamientoControlSGR As IDaoAccionTratamientoControlSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamientoControlSGR)
            Return DaoAccionTratamientoControlSGR.ConsultarValorProteccionAmenazaParaAuditoria(idEstudioAmenaza)
        End Function

        ''' <summary>
        ''' Copies each amenaza row that the DAO returns for the general plan into a new
        ''' DsEstudioAmenaza, then sets terminado on the copy. Each source row costs one more DAO
        ''' query for its actions.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles(ByVal idPlanMejoramientoGeneral As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
            Dim DaoAccionTratamientoControlSGR As IDaoAccionTratamientoControlSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamientoControlSGR)
            Dim DaoAccionTratamiento As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim estudioAmenaza As LogicaNegocio.DsEstudioAmenaza
            Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim listAccionesTratamiento As DsAccionTratamiento
            Dim estudioAmenazaDatos As New DsEstudioAmenaza
            Dim i As Integer = 0
            estudioAmenaza = DaoAccionTratamientoControlSGR.ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles(idPlanMejoramientoGeneral)
            ' When there are no rows, the loop is skipped and an empty DsEstudioAmenaza is
            ' returned, not Nothing.
            If estudioAmenaza.TblEstudioAmenaza.Count > 0 Then

                For Each estudioAmenazaRow As DsEstudioAmenaza.TblEstudioAmenazaRow In estudioAmenaza.TblEstudioAmenaza
                    ' The target table starts empty, so the row just added always sits at index i.
                    ' i must be incremented exactly once per source row to keep that true.
                    estudioAmenazaDatos.TblEstudioAmenaza.AddTblEstudioAmenazaRow(estudioAmenazaDatos.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                    estudioAmenazaDatos.TblEstudioAmenaza(i).idAmenaza = estudioAmenazaRow.idAmenaza
                    estudioAmenazaDatos.TblEstudioAmenaza(i).idEstudioAmenaza = estudioAmenazaRow.idEstudioAmenaza
                    estudioAmenazaDatos.TblEstudioAmenaza(i).descripcionAmenaza = estudioAmenazaRow.descripcionAmenaza
                    estudioAmenazaDatos.TblEstudioAmenaza(i).idProteccionEmpresa = estudioAmenazaRow.idProteccionEmpresa
                    estudioAmenazaDatos.TblEstudioAmenaza(i).proteccionExistente = estudioAmenazaRow.proteccionExistente
                    estudioAmenazaDatos.TblEstudioAmenaza(i).colorNivel = estudioAmenazaRow.colorNivel
                    estudioAmenazaDatos.TblEstudioAmenaza(i).idManejabilidad = estudioAmenazaRow.idManejabilidad
                    estudioAmenazaDatos.TblEstudioAmenaza(i).idPlanMejoramientoAmenaza = estudioAmenazaRow.idPlanMejoramientoAmenaza
                    Dim idPlanMejoramientoAmenaza As Integer = estudioAmenazaRow.idPlanMejoramientoAmenaza
                    listAccionesTratamiento = DaoAccionTratamientoControlSGR.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles(idPlanMejoramientoAmenaza)
                    ' terminado is True only when at least one action exists and idManejabilidad
                    ' is nonzero. For example, two actions with idManejabilidad 0 give False, and
                    ' zero actions with idManejabilidad 4 also give False.
                    If listAccionesTratamiento.TblAccionTratamiento.Count > 0 And estudioAmenazaRow.idManejabilidad <> 0 Then
                        estudioAmenazaDatos.TblEstudioAmenaza(i).terminado = True
                    Else
                        estudioAmenazaDatos.TblEstudioAmenaza(i).terminado = False
                    End If
                    i = i + 1
                Next
            End If

            Return estudioAmenazaDatos
        End Function

        Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles(ByVal idPlanMejoramientoAmenaza As Integer) As DsAccionTratamiento
            Dim DaoAccionTratamientoControlSGR As IDaoAccionTratamientoControlSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamientoControlSGR)
            Return DaoAccionTratamientoControlSGR.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenazaParaAuditoriaCumplControles(idPlanMejoramientoAmenaza)
        End Function

        ''' <summary>
        ''' Copies rows the same way as
        ''' ConsultarAmenazasQueRequierenPlanTratamientoAudCimplControles, but here the actions come
        ''' from IDaoAccionTratamiento and terminado depends on fechaCompromiso instead.
        ''' </summary>
        Public Function ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles(ByVal idPlanMejoramientoGeneral As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
            Dim DaoAccionTratamiento As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim DaoAccionTratamientoControlSGR As IDaoAccionTratamientoControlSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamientoControlSGR)
            Dim estudioAmenazaDatos As DsEstudioAmenaza
            Dim objDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim result As New DsEstudioAmenaza
            Dim listAccionTratamiento As DsAccionTratamiento
            Dim idPlanMejoramientoAmenaza As Integer
            Dim validador As Integer
            Dim i As Integer = 0
            estudioAmenazaDatos = DaoAccionTratamientoControlSGR.ConsultarAmenazasQueRequierenManejoParaPlanearSeguimientoAudCumplControles(idPlanMejoramientoGeneral)

            ' There is no Count guard here. An empty source table simply skips the loop and yields
            ' an empty result.
            For Each estudioAmenazaDatosRow As DsEstudioAmenaza.TblEstudioAmenazaRow In estudioAmenazaDatos.TblEstudioAmenaza
                result.TblEstudioAmenaza.AddTblEstudioAmenazaRow(result.TblEstudioAmenaza.NewTblEstudioAmenazaRow)
                result.TblEstudioAmenaza(i).idAmenaza = estudioAmenazaDatosRow.idAmenaza
                result.TblEstudioAmenaza(i).idEstudioAmenaza = estudioAmenazaDatosRow.idEstudioAmenaza
                result.TblEstudioAmenaza(i).descripcionAmenaza = estudioAmenazaDatosRow.descripcionAmenaza
                result.TblEstudioAmenaza(i).idProteccionEmpresa = estudioAmenazaDatosRow.idProteccionEmpresa
                result.TblEstudioAmenaza(i).proteccionExistente = estudioAmenazaDatosRow.proteccionExistente
                result.TblEstudioAmenaza(i).colorNivel = estudioAmenazaDatosRow.colorNivel
                result.TblEstudioAmenaza(i).idManejabilidad = estudioAmenazaDatosRow.idManejabilidad
                result.TblEstudioAmenaza(i).idPlanMejoramientoAmenaza = estudioAmenazaDatosRow.idPlanMejoramientoAmenaza
                idPlanMejoramientoAmenaza = estudioAmenazaDatosRow.idPlanMejoramientoAmenaza
                listAccionTratamiento = DaoAccionTratamiento.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
                ' validador is reset for each amenaza so that the previous row's count does not
                ' carry over.
                validador = 0
                For Each accionTratamientoRow As DsAccionTratamiento.TblAccionTratamientoRow In listAccionTratamiento.TblAccionTratamiento
                    If Not accionTratamientoRow.IsfechaCompromisoNull Then
                        validador = validador + 1
                    Else
                        validador = validador
                    End If
                Next

                ' Every action must have a fechaCompromiso. For example, 3 actions with 2 dates
                ' set give 2 ≠ 3, so False. An amenaza with no actions gives 0 = 0 and is marked
                ' True.
                If validador = listAccionTratamiento.TblAccionTratamiento.Count Then
                    result.TblEstudioAmenaza(i).terminado = True
                Else
                    result.TblEstudioAmenaza(i).terminado = False
                End If
                i = i + 1

            Next

            Return result
        End Function

        ''' <summary>
        ''' Unlike the other aggregates, this method annotates the DAO's own rows in place and
        ''' returns that same dataset. It sets estado_descripcionAmenaza to idAmenaza,
        ''' descripcionAmenaza and the resource label lblSi or lblNo, joined by " -- ".
        ''' </summary>
        Public Function ConsultarAmenazasYEstadoEnEjecutarSeguimientoCumplControles(ByVal idPlanMejoramientoGeneral As Integer) As Com.Alvozo.LogicaNegocio.DsPlanMejoramientoAmenaza
            Dim DaoPlanManejoRiesgo As IDaoPlanManejoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanManejoRiesgo)
            Dim DaoAccionTratamiento As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
            Dim estadoPlanMejoramientoAmenazas As DsPlanMejoramientoAmenaza
            Dim listAccionTratamiento As DsAccionTratamiento
            Dim totalAmenazasTerminadas As Integer

            estadoPlanMejoramientoAmenazas = DaoPlanManejoRiesgo.ConsultarAmenazasYEstadoEnEjecutarSeguimientoParaAuditoria(idPlanMejoramientoGeneral)
            Dim totalAmenazas As Integer = estadoPlanMejoramientoAmenazas.TblPlanMejoramientoAmenaza.Count
            Dim totalAccionesTratamiento As Integer
            Dim totalAccionesEstadoTerminado As Integer
            For Each planMejoramientoAmenazaRow As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In estadoPlanMejoramientoAmenazas.TblPlanMejoramientoAmenaza.Rows
                listAccionTratamiento = DaoAccionTratamiento.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(planMejoramientoAmenazaRow.idPlanMejoramientoAmenaza)
                totalAccionesTratamiento = listAccionTratamiento.TblAccionTratamiento.Count
                ' Counts the actions whose valorRecomendacion is not 3. The count is reset for
                ' each amenaza.
                totalAccionesEstadoTerminado = 0
                For Each acciontratamientoRow As DsAccionTratamiento.TblAccionTratamientoRow In listAccionTratamiento.TblAccionTratamiento.Rows
                    If acciontratamientoRow.valorRecomendacion <> 3 Then
                        totalAccionesEstadoTerminado = totalAccionesEstadoTerminado + 1
                    End If
                Next

                ' lblSi requires every action to pass the valorRecomendacion test, plus nonzero
                ' idEfectividad and idEstadoriesgo. For example, 4 actions with one valued 3 give
                ' 3 ≠ 4, so lblNo. An amenaza with no actions passes the count test and then
                ' depends only on the two ids.
                If totalAccionesEstadoTerminado = totalAccionesTratamiento And planMejoramientoAmenazaRow.idEfectividad <> 0 And planMejoramientoAmenazaRow.idEstadoriesgo <> 0 Then
                    planMejoramientoAmenazaRow.estado_descripcionAmenaza = planMejoramientoAmenazaRow.idAmenaza & " -- " & planMejoramientoAmenazaRow.descripcionAmenaza & " -- " & String.Format(My.Resources.DescripcionErrores.lblSi)
                    totalAmenazasTerminadas = totalAmenazasTerminadas + 1
                Else
                    planMejoramientoAmenazaRow.estado_descripcionAmenaza = planMejoramientoAmenazaRow.idAmenaza & " -- " & planMejoramientoAmenazaRow.descripcionAmenaza & " -- " & String.Format(My.Resources.DescripcionErrores.lblNo)
                End If
            Next

            Return estadoPlanMejoramientoAmenazas
        End Function
    End Class

End Namespace
