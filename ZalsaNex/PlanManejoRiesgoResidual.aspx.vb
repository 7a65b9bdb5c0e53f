Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Core
Partial Public Class PlanManejoRiesgoResidual
    Inherits BasePage
#Region "Atributos"
    ''' <summary>
    ''' Filled from the IdEmpresa query value on the first request, and from lblIdEmpresa on every
    ''' request after that, because fields start over on each page instance.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    ''' <summary>
    ''' The TipoPlan query value or lblTipoPlan can override this default. The plan lookup and
    ''' creation below always pass 4 regardless of this field.
    ''' </summary>
    Dim tipoPlan As Integer = 4 '1=Requiere Mejoramiento, 2=Efectividad, 3=Amenaza, 4=Amenaza Residual
#End Region

    ''' <summary>
    ''' InicializarVariables must run first, since CargarEstados builds its parameters and state
    ''' lookups from the fields it sets.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
        CargarEstados()
    End Sub

#Region "eventos"
    Private Sub InicializarVariables()

        ' Query values are read only on the first request. They are copied into the labels, which
        ' carry them through later postbacks.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The assignment converts the query text to Integer. Text that is not numeric
                ' makes the conversion throw before any label is set.
                idEmpresa = Request("IdEmpresa")
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' The study name lookup and the residual plan check or creation happen only on the
                ' first request, and only when IdEstudio is present.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                consultarPlanMejoramientoGeneral(idEstudio)
            End If

            lblIdEstudio.Text = Request("IdEstudio")

            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = Request("TipoPlan")
            End If

            lblTipoPlan.Text = tipoPlan

        End If

        ' Runs on every request and restores the fields from the labels. An empty label leaves the
        ' field at its start value: 0 for the ids, 4 for tipoPlan.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblTipoPlan.Text <> "" Then
            tipoPlan = lblTipoPlan.Text
        End If

    End Sub

    Private Sub CargarEstados()

        ' One data-access connection and transaction are shared by all three state lookups. The
        ' Finally block closes the connection whether the lookups succeed or fail.
        Dim dp As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            dp.BeginTran()

            'Estado variables
            Dim estadoParametrizacion As MaquinaDeEstados.EstadoPosible
            Dim estadoEvaluacionRiesgos As MaquinaDeEstados.EstadoPosible
            Dim estadoPlanMejoramiento As MaquinaDeEstados.EstadoPosible


            Dim parametros As New Dictionary(Of String, String)
            parametros.Add("IdEmpresa", idEmpresa)
            parametros.Add("IdEstudio", idEstudio)
            parametros.Add("TipoPlan", tipoPlan)

            Dim negocio As ISistemaGestionRiesgosEtapaUno = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

            ' Each stage's state for this study is read from the state machine and handed to its
            ' panel, together with the same company, study and plan-type parameters.
            estadoParametrizacion = MaquinaDeEstados.ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinicionDelPlan", dp)
            bapDefinicionPlan.FijarEstado("DefinicionDelPlan", estadoParametrizacion, parametros)

            estadoEvaluacionRiesgos = MaquinaDeEstados.ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "PlaneacionSeguimiento", dp)
            bapPlanearSeguimiento.FijarEstado("PlaneacionSeguimiento", estadoEvaluacionRiesgos, parametros)
            'Rules
            If estadoParametrizacion <> MaquinaDeEstados.EstadoPosible.Terminado Then
                bapPlanearSeguimiento.Habilitar(False)
            End If

            ' The state is looked up under "EjecutarSeg" while the panel is given
            ' "EjecutarSeguimiento". The two keys differ as written.
            estadoPlanMejoramiento = MaquinaDeEstados.ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "EjecutarSeg", dp)
            bapEjecutarSeguimiento.FijarEstado("EjecutarSeguimiento", estadoPlanMejoramiento, parametros)
            'Rules
            If estadoEvaluacionRiesgos <> MaquinaDeEstados.EstadoPosible.Terminado Then
                bapEjecutarSeguimiento.Habilitar(False)
            End If

            dp.CommitTran()
        Catch ex As Exception
            ' Any failure rolls the transaction back and is rethrown to the page.
            dp.RollbackTran()
            Throw ex
        Finally
            dp.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads only the first study row, so a study id that returns no rows throws here.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim negocio As ISistemaGestionRiesgosEtapaUno = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio

        dsEstudio = negocio.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

    End Sub

    Sub consultarPlanMejoramientoGeneral(ByVal idEstudio As Integer)

        Dim negocio As ISistemaGestionRiesgosEtapaCuatro = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim dsPlanMejoramientoGeneral As DsPlanMejoramientoGeneral
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza

        dsPlanMejoramientoGeneral = negocio.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, 4) 'Plan Amenaza Residual

        ' Only a count of exactly one is treated as an existing plan. A count of 0 or 2 both take
        ' the creation branch.
        If dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral.Count = 1 Then

            lblIdPlanMejoramientoGeneral.Text = dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
            ' The plan id is passed as the label's text, not as a number.
            dsPlanMejoramientoAmenaza = negocio.ConsultarExistenciaPlanMejoramientoAmenaza(lblIdPlanMejoramientoGeneral.Text, idEstudio)

            actualizarPlanMejoramientoAmenaza(dsPlanMejoramientoAmenaza)

        Else

            ' With no usable plan, a new general plan is saved and its threat rows are seeded.
            CrearPlanMejoramientoGeneral()

        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset for the study, with plan type 4 and idMonitoreo 0. The value
    ''' returned by the save is passed on as the general plan id for the threat rows.
    ''' </summary>
    Protected Sub CrearPlanMejoramientoGeneral()

        Dim resultado As Integer
        Dim dsPlanMejoramientoGeneral As New DsPlanMejoramientoGeneral
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral.AddTblPlanMejoramientoGeneralRow(dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral.NewTblPlanMejoramientoGeneralRow)
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idEstudio = idEstudio
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).tipoPlan = 4
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idMonitoreo = 0
        Dim negocio As ISistemaGestionRiesgosEtapaCuatro = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        resultado = negocio.GuardarPlanMejoramientoGeneral(dsPlanMejoramientoGeneral)

        crearPlanMejoramientoAmenaza(resultado)

    End Sub

    ''' <summary>
    ''' Rebuilds every existing threat row in a fresh dataset and recomputes pertenece from each
    ''' threat's current protection value, then saves them all in one call.
    ''' </summary>
    Sub actualizarPlanMejoramientoAmenaza(ByVal existePlanAmenaza As DsPlanMejoramientoAmenaza)

        Dim negocio As ISistemaGestionRiesgosEtapaCuatro = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim dsPlanMejoramientoGeneral As DsPlanMejoramientoGeneral
        Dim idPlanMejoramientoGeneral
        Dim dsestudioAmenaza As DsEstudioAmenaza
        Dim ProteccionEstudioAmenaza As Integer
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza

        Dim j As Integer
        Dim idEstudioAmenaza As Integer
        Dim idEstudioEscenario As Integer

        dsPlanMejoramientoGeneral = negocio.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, 4) 'Plan Amenaza residual
        ' The general plan id is queried again here rather than taken from
        ' lblIdPlanMejoramientoGeneral. The code assumes that query returns at least one row.
        idPlanMejoramientoGeneral = dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral

        dsPlanMejoramientoAmenaza = New DsPlanMejoramientoAmenaza

        ' j is the index of the row just added, so each assignment below targets that row.
        j = 0
        For Each planMejoramientoAmenaza As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In existePlanAmenaza.TblPlanMejoramientoAmenaza.Rows
            idEstudioEscenario = planMejoramientoAmenaza.idEstudioEscenario
            idEstudioAmenaza = planMejoramientoAmenaza.idEstudioAmenaza

            dsestudioAmenaza = negocio.ConsultarValorProteccionEstudioAmenazaEscenario(idEstudioAmenaza, idEstudioEscenario)
            ' Only the first protection row for the threat and scenario pair is used. An empty
            ' result throws.
            ProteccionEstudioAmenaza = dsestudioAmenaza.TblEstudioAmenaza(0).valorProteccion

            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)
            ' The four branches reduce to pertenece = (ProteccionEstudioAmenaza <> 1), and
            ' idPlanMejoramientoAmenaza does not change the outcome. For example, protection 3
            ' gives True whether the id is 0 or 25, and protection 1 gives False.
            If planMejoramientoAmenaza.idPlanMejoramientoAmenaza <> 0 And ProteccionEstudioAmenaza <> 1 Then
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).pertenece = True
            ElseIf planMejoramientoAmenaza.idPlanMejoramientoAmenaza = 0 And ProteccionEstudioAmenaza <> 1 Then
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).pertenece = True
            ElseIf planMejoramientoAmenaza.idPlanMejoramientoAmenaza <> 0 And ProteccionEstudioAmenaza = 1 Then
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).pertenece = False
            ElseIf planMejoramientoAmenaza.idPlanMejoramientoAmenaza = 0 And ProteccionEstudioAmenaza = 1 Then
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).pertenece = False
            End If

            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idPlanMejoramientoGeneral = idPlanMejoramientoGeneral
            ' The existing row id, including 0, is carried over unchanged into the new row.
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idPlanMejoramientoAmenaza = planMejoramientoAmenaza.idPlanMejoramientoAmenaza
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idEstudioAmenaza = idEstudioAmenaza
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idEstudioEscenario = planMejoramientoAmenaza.idEstudioEscenario

            j = j + 1

        Next
        ' All rebuilt rows go to the save in a single call. If no threat rows came in, an empty
        ' dataset is saved.
        negocio.GuardarPlanMejoramientoAmenaza(dsPlanMejoramientoAmenaza)

    End Sub

    ''' <summary>
    ''' Seeds the new plan from the threats returned by ConsultarAmenazasConPEMayorDeUno. Every row
    ''' gets id 0 and pertenece True.
    ''' </summary>
    Sub crearPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer)

        Dim negocio As ISistemaGestionRiesgosEtapaCuatro = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim dsEstudioAmenaza As DsEstudioAmenaza
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        Dim j As Integer

        dsEstudioAmenaza = negocio.ConsultarAmenazasConPEMayorDeUno(idEstudio)

        dsPlanMejoramientoAmenaza = New DsPlanMejoramientoAmenaza
        j = 0
        For Each estudioAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenaza.TblEstudioAmenaza
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idPlanMejoramientoAmenaza = 0
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idPlanMejoramientoGeneral = idPlanMejoramientoGeneral
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idEstudioAmenaza = estudioAmenaza.idEstudioAmenaza
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).idEstudioEscenario = estudioAmenaza.idEstudioEscenario
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(j).pertenece = True
            j = j + 1
        Next
        ' An ExceptionLogicaNegocio from the save is caught and ignored, so the page continues
        ' loading. Any other exception type propagates.
        Try
            negocio.GuardarPlanMejoramientoAmenaza(dsPlanMejoramientoAmenaza)
        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the fields restored from the labels, so the ids survive postbacks; TipoPlan is not
        ' passed back.
        Response.Redirect("SeleccionControlesNecesarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Private Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Builds the report link from the label text directly. An empty label produces an empty
        ' query value.
        Response.Redirect("~/Reportes/Etapa4/AmenazaDebilidadControl.aspx?IdEmpresa=" & lblIdEmpresa.Text & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub
#End Region

End Class
