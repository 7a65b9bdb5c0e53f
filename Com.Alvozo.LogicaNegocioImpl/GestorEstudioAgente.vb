' Builds the inherent-risk-by-generating-agent view for a study. It loads one row per agent from
' the data layer, fills each row's risk meaning from the company's criticality scale, and fills
' four per-level threat counts and colors from a per-agent query. The company is resolved from the
' study id first, because the criticality scale is looked up per company. A separate method marks
' the "RiesgoInherenteAgente" step of the "MetodologiaSistemaGestionDeRiesgos" state machine as
' finished for the study. Callers get the class as a lazily created single instance through
' getInstance.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.DsEstudioAmenazaAgente
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.Core.MaquinaDeEstados


#Region "E01.HU031 Riesgo Inherente por Agente Generador"
Public Class GestorEstudioAgente
    'Total Encapsulado 
    Shared instance As GestorEstudioAgente = Nothing
    Private Sub New()
    End Sub
    ''' <summary>
    ''' Creates the instance on the first call and returns that same object on every later call; the
    ''' private constructor keeps other code from creating more.
    ''' </summary>
    Public Shared Function getInstance() As GestorEstudioAgente
        If IsNothing(instance) Then
            instance = New GestorEstudioAgente
        End If
        Return instance
    End Function
#Region "Verificar"

    ''' <summary>
    ''' Returns the data layer's agent rows for the study, enriched in place: each row gets
    ''' significadoRiesgo and, for each color found, a TotalAmenazas* count with its matching
    ''' colorNivel* field. Fields of levels that have no matching count row keep whatever the data
    ''' layer set.
    ''' </summary>
    Public Function ConsultarRiesgoInherentePorAgenteGenerador(ByVal idEstudio As Integer) As DsEstudioAmenazaAgente

        Dim daoEstudioAgente As IDaoEstudioAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAgente)

        Dim daoCriticidadServicio As IDaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)

        Dim daoEstudioAgenteAmenazas As IDaoEstudioAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAgente)

        Dim dsEstudioAgente As DsEstudioAmenazaAgente = daoEstudioAgente.ConsultarRiesgoInherentePorAgenteGenerador(idEstudio)

        Dim indice As Integer = 0

        Dim dsCriticidadRv As New DsCriticidad
        dsCriticidadRv.TblCriticidad.AddTblCriticidadRow(dsCriticidadRv.TblCriticidad.NewTblCriticidadRow)

        ' The criticality scale is per company, so the study's company must be resolved before the
        ' scale can be read.
        Dim idEmpresa As Integer = ObteneridEmpresaPorIdEstudio(idEstudio)
        dsCriticidadRv = daoCriticidadServicio.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)

        For Each filaEstudioAgente As DsEstudioAmenazaAgente.TblEstudioAmenazaAgenteRow In dsEstudioAgente.TblEstudioAmenazaAgente

            ' The match on the inherent risk value is exact; if several scale rows share a value,
            ' the last one visited wins.
            For Each filaColorAndSignificadoRiesgoInherente As DsCriticidad.TblCriticidadRow In dsCriticidadRv.TblCriticidad
                If filaEstudioAgente.RiesgoInherente = filaColorAndSignificadoRiesgoInherente.valorRiesgoInherente Then
                    filaEstudioAgente.significadoRiesgo = filaColorAndSignificadoRiesgoInherente.significadoRiesgoInherente
                End If
            Next

            Dim dsAmenazasPorNivel As New DsAmenazasPorNivelRiesgo
            dsAmenazasPorNivel.TblAmenazasPorNivelRiesgo.AddTblAmenazasPorNivelRiesgoRow(dsAmenazasPorNivel.TblAmenazasPorNivelRiesgo.NewTblAmenazasPorNivelRiesgoRow)
            ' indice advances once per outer row, so it points at the same row that
            ' filaEstudioAgente holds.
            Dim idAgente As Integer = dsEstudioAgente.TblEstudioAmenazaAgente(indice).idAgente
            dsAmenazasPorNivel = daoEstudioAgenteAmenazas.ObtenerTotalAmenazasPorNivel(idEstudio, idAgente)

            For Each FilatotalAmenazas As DsAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgoRow In dsAmenazasPorNivel.TblAmenazasPorNivelRiesgo

                'Agregar condicion para arreglar error reportado
                If FilatotalAmenazas.idAgente = filaEstudioAgente.idAgente Then

                    ' Each color fills one level: rojo goes to MuyAlto, naranja to Grave, amarillo
                    ' to Alto and verde to Aceptable, and any other text is ignored. For example,
                    ' a row with colorNivel "verde" and TotalAmenazas 3 sets
                    ' TotalAmenazasAceptable to 3.
                    Select Case FilatotalAmenazas.colorNivel

                        Case "rojo"
                            filaEstudioAgente.TotalAmenazasMuyAlto = FilatotalAmenazas.TotalAmenazas
                            filaEstudioAgente.colorNivelMuyAlto = "rojo"
                        Case "amarillo"
                            filaEstudioAgente.TotalAmenazasAlto = FilatotalAmenazas.TotalAmenazas
                            filaEstudioAgente.colorNivelAlto = "amarillo"
                        Case "verde"
                            filaEstudioAgente.TotalAmenazasAceptable = FilatotalAmenazas.TotalAmenazas
                            filaEstudioAgente.colorNivelAceptable = "verde"
                        Case "naranja"
                            filaEstudioAgente.TotalAmenazasGrave = FilatotalAmenazas.TotalAmenazas
                            filaEstudioAgente.colorNivelGrave = "naranja"

                    End Select
                End If

            Next

            indice = indice + 1
        Next

        Return dsEstudioAgente

    End Function
    ''' <summary>
    ''' Passes straight through to the data access object with no added checks.
    ''' </summary>
    Public Function ConsultarAmenazasPoridAgenteAndValorProbabilidadAndValorImpacto(ByVal idEstudio As Integer, ByVal idAgente As Integer, _
                                                                                    ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza
        Dim daoEstudioAgente As IDaoEstudioAgente = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAgente)

        Return daoEstudioAgente.ConsultarAmenazasPoridAgenteAndValorProbabilidadAndValorImpacto(idEstudio, idAgente, valorProbabilidad, valorImpacto)

    End Function

    ''' <summary>
    ''' Takes idEmpresa from the first row of the company lookup by study, so that lookup must
    ''' return at least one row or indexing fails.
    ''' </summary>
    Private Function ObteneridEmpresaPorIdEstudio(ByVal idEstudio As Integer)
        Dim daoEmpresa As IDaoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)

        Dim dsEmpresa As DsEmpresa = daoEmpresa.ObtenerNombreMetodoPorIdEstudio(idEstudio)

        Dim idEmpresa As Integer = dsEmpresa.tblEmpresa(0).idEmpresa

        Return idEmpresa
    End Function

    ''' <summary>
    ''' Sets the RiesgoInherenteAgente step to Terminado only when the id returned by
    ''' UltimoEstadoTerminado is not above this step's menu id. For example, with menu id 5, a
    ''' returned 3 or 5 updates the state, while 7 leaves it as it is. No transaction is opened here
    ''' around the state change.
    ''' </summary>
    Public Sub ActualizarEstadoPerfilRiesgoInherentePorAgente(ByVal idEstudio As Integer)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim daoProceso As New DaoProceso

        Dim id As Integer = daoProceso.ObtenerMenu("RiesgoInherenteAgente")

        Dim idProceso As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", EstadoPosible.Terminado, id)

        If idProceso <= id Then

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "RiesgoInherenteAgente", EstadoPosible.Terminado, db)

        End If

    End Sub

#End Region
End Class
#End Region
