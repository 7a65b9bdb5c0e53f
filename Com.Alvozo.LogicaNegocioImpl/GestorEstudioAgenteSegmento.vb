''' <summary>
''' Builds the inherent-risk view of a study for one agent, segment by segment. It loads the segment
''' rows, then adds two things to each row: a risk meaning taken from the company's criticality
''' settings, and threat counts grouped by color level. Every data-access object comes from the
''' service locator, and one shared instance is handed out by getInstance. The company is found from
''' the study before criticality is read. A separate method moves the study's state-machine
''' "Segmento" step back to Disponible.
''' </summary>
Public Class GestorEstudioAgenteSegmento
    Private Shared instance As GestorEstudioAgenteSegmento = Nothing
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Creates the instance on the first call and returns that same object on every later call.
    ''' </summary>
    Public Shared Function getInstance() As GestorEstudioAgenteSegmento
        If IsNothing(instance) Then
            instance = New GestorEstudioAgenteSegmento()
        End If
        Return instance
    End Function

    Public Function ConsultarRiesgoInherentePorSegmentos(ByVal idEstudio As Integer, ByVal idAgente As Integer) As LogicaNegocio.DsEstudioAmenazaSegmento
        Dim DaoTotalesAmenazas As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAgenteSegmento
        Dim DaoEstudioAgenteSegmento As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAgenteSegmento = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAgenteSegmento)
        Dim DaoCriticidad As AccesoDatos.SistemaGestionRiesgos.IDaoCriticidad = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoCriticidad)
        DaoTotalesAmenazas = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAgenteSegmento)

        Dim dsEstudioAmenazaSegmento As LogicaNegocio.DsEstudioAmenazaSegmento
        Dim contador As Integer
        ' This dataset is changed in place below and then returned, so the caller gets the DAO's
        ' rows with extra fields filled in.
        dsEstudioAmenazaSegmento = DaoEstudioAgenteSegmento.ConsultarRiesgoInherentePorSegmento(idEstudio, idAgente)

        contador = 0
        Dim dsCriticidad As New LogicaNegocio.DsCriticidad
        dsCriticidad.TblCriticidad.AddTblCriticidadRow(dsCriticidad.TblCriticidad.NewTblCriticidadRow())

        Dim idEmpresa As Integer
        ' The criticality colors and meanings depend on the company, so the company id must be
        ' resolved from the study first.
        idEmpresa = ObteneridEmpresaEmpresaPorIdEstudio(idEstudio)

        dsCriticidad = DaoCriticidad.ObtenerColorAndSignificadoRiesgoInherente(idEmpresa)

        For Each registro As LogicaNegocio.DsEstudioAmenazaSegmento.TblEstudioAmenazaSegmentoRow In dsEstudioAmenazaSegmento.TblEstudioAmenazaSegmento.Rows
            For Each riesgo As LogicaNegocio.DsCriticidad.TblCriticidadRow In dsCriticidad.TblCriticidad.Rows
                ' Each row is checked against every criticality entry. If several entries share
                ' the value, the last one wins; if none match, significadoRiesgo keeps whatever
                ' the DAO returned.
                If registro.RiesgoInherente = riesgo.valorRiesgoInherente Then
                    registro.significadoRiesgo = riesgo.significadoRiesgoInherente
                End If
            Next

            Dim resultadoDsAmenazasPorNivelRiesgo As New LogicaNegocio.DsAmenazasPorNivelRiesgo()
            resultadoDsAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgo.AddTblAmenazasPorNivelRiesgoRow(resultadoDsAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgo.NewTblAmenazasPorNivelRiesgoRow())
            Dim idSegmento As Integer
            ' contador goes up once per outer iteration, so this index points at the row currently
            ' held in registro.
            idSegmento = dsEstudioAmenazaSegmento.TblEstudioAmenazaSegmento(contador).idSegmento
            ' One query runs per segment row, returning threat totals for that study, agent and
            ' segment.
            resultadoDsAmenazasPorNivelRiesgo = DaoTotalesAmenazas.ObtenerTotalAmenazasPorNivelAndSegmento(idEstudio, idAgente, idSegmento)
            For Each registroAmanza As LogicaNegocio.DsAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgoRow In resultadoDsAmenazasPorNivelRiesgo.TblAmenazasPorNivelRiesgo.Rows
                ' Only totals for the same agent as the current row are used.
                If registroAmanza.idAgente = registro.idAgente Then
                    ' The mapping is rojo to MuyAlto, naranja to Grave, amarillo to Alto and verde
                    ' to Aceptable. Any other color is ignored. For example, a "naranja" row with
                    ' TotalAmenazas 3 sets TotalAmenazasGrave to 3. A repeated color overwrites
                    ' the earlier total.
                    Select Case registroAmanza.colorNivel
                        Case "rojo"
                            registro.TotalAmenazasMuyAlto = registroAmanza.TotalAmenazas
                        Case "amarillo"
                            registro.TotalAmenazasAlto = registroAmanza.TotalAmenazas
                        Case "verde"
                            registro.TotalAmenazasAceptable = registroAmanza.TotalAmenazas
                        Case "naranja"
                            registro.TotalAmenazasGrave = registroAmanza.TotalAmenazas
                    End Select

                End If
            Next
            contador += 1
        Next

        Return dsEstudioAmenazaSegmento
    End Function

    Public Function ConsultarAmenazasPoridSegmentoAndidAgenteAndValorProbabilidadAndValorImpacto(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As LogicaNegocio.DsEstudioAmenaza
        Dim DaoEstudioAgenteSegmento As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAgenteSegmento = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAgenteSegmento)

        ' Passes straight through to the DAO with no extra processing.
        Return DaoEstudioAgenteSegmento.ConsultarAmenazasPoridSegmentoAndidAgenteAndValorProbabilidadAndValorImpacto(idEstudio, idAgente, idSegmento, valorProbabilidad, valorImpacto)
    End Function

    ''' <summary>
    ''' No return type is declared, so the value comes back as Object and is converted to Integer at
    ''' the caller.
    ''' </summary>
    Private Function ObteneridEmpresaEmpresaPorIdEstudio(ByVal idEstudio As Integer)
        Dim dao As AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEmpresa)
        Dim ds As LogicaNegocio.DsEmpresa
        ds = dao.ObtenerNombreMetodoPorIdEstudio(idEstudio)
        ' Uses the first row only, so an empty result throws here.
        Dim idEmpresa As Integer = ds.tblEmpresa(0).idEmpresa
        Return idEmpresa

    End Function

    Public Sub ActualizarEstadoPerfilRiesgoInherentePorSegmento(ByVal idEstudio As Integer)
        Dim DaoProceso As New Core.MaquinaDeEstados.Dao.DaoProceso
        Dim menuSegmento As Integer = DaoProceso.ObtenerMenu("Segmento")
        Dim ultimoEstado As Integer = DaoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Core.MaquinaDeEstados.EstadoPosible.Disponible, menuSegmento)
        ' The update runs only when the last finished state is at or before the Segmento menu id.
        ' For example, with menuSegmento 5, ultimoEstado 3 updates the state, while 7 leaves it
        ' untouched.
        If ultimoEstado <= menuSegmento Then
            Dim dataBase As AccesoDatos.IDataBase
            dataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "Segmento", Core.MaquinaDeEstados.EstadoPosible.Disponible, dataBase)
        End If
    End Sub


End Class
