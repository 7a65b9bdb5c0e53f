' Code-behind for a page that, on its first load, reads company, study and plan type from the
' query string, shows the study and company names, and makes sure the study has a general
' improvement plan of the risk mitigation type. If that plan exists, it refreshes the membership
' of its per-threat rows; if not, it creates the plan together with its threat rows. The three
' identifiers are kept in labels, so each postback restores them into fields before anything else
' runs. On every request the page also reads, inside one database transaction, the states of two
' steps of the risk methodology and applies them to two action buttons. The back button returns to
' the monitoring page with the restored company and study.
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports System
Imports System.Collections.Generic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos


Partial Public Class PlanMitigacionRiesgos
    Inherits BasePage

    ''' <summary>
    ''' Filled from the query string on first load and from lblIdEmpresa on every request, then
    ''' passed to the threat queries and the back link.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    ''' <summary>
    ''' Current monitoring of the study, set only by obtenerNombreEmpresaAndEstudio. It is not kept
    ''' in a label, so it holds a value only during the first-load request, which is when the plan
    ''' creation and update methods read it.
    ''' </summary>
    Private idMonitoreo As Integer
    ''' <summary>
    ''' Defaults to the risk mitigation plan type, and a TipoPlan query value replaces it. It
    ''' reaches the buttons as an instance parameter, while the plan queries and inserts below use
    ''' the enum value directly.
    ''' </summary>
    Private tipoPlan As Integer = Enumerados.TipoPlan.PlanMitigacionRiesgos

    ' <summary>
    ' Page Load
    ' </summary> 
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run first, because CargarEstados builds the button parameters from the fields this
        ' sets.
        InicializarVariables()
        CargarEstados()
    End Sub

    Private Sub InicializarVariables()
        ' Query-string values are read only on first load; on postbacks the labels, which keep
        ' their text between requests, supply them.
        If (Not Page.IsPostBack) Then
            If (Not IsNothing(Me.Request("IdEmpresa"))) Then
                ' CType throws if the value is not a whole number.
                idEmpresa = CType(Request("IdEmpresa"), Integer)
            End If

            ' An absent parameter leaves the label empty, so the checks at the end skip it.
            Me.lblIdEmpresa.Text = Request("IdEmpresa")

            If (Not IsNothing(Me.Request("IdEstudio"))) Then
                idEstudio = CType(Me.Request("IdEstudio"), Integer)
                ' Called before the plan check because it sets idMonitoreo, which the creation and
                ' update of threat rows need; idEmpresa must also be set by now, since the threat
                ' queries filter by it.
                obtenerNombreEmpresaAndEstudio(idEstudio)

                consultarPlanMejoramientoGeneral(idEstudio)

            End If

            Me.lblIdEstudio.Text = Request("IdEstudio")

            If (Not IsNothing(Me.Request("TipoPlan"))) Then
                tipoPlan = CType(Me.Request("TipoPlan"), Integer)
            End If

            Me.lblTipoPlan.Text = CStr(tipoPlan)

        End If

        ' Runs on every request, so postback handlers such as btnVolver_Click see the same
        ' identifiers as the first load. For example, a first load with IdEmpresa=7 stores "7",
        ' and a later postback parses it back to 7.
        If (Me.lblIdEmpresa.Text <> "") Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If

        If (Me.lblIdEstudio.Text <> "") Then
            idEstudio = CType(Me.lblIdEstudio.Text, Integer)
        End If

        If (Me.lblTipoPlan.Text <> "") Then
            tipoPlan = CType(Me.lblTipoPlan.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Obtiene el nombre de la empresa y del estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <remarks></remarks>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim srv As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = _
        CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
             Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        ' Only the first row is read, so an empty result fails at the index.
        Dim dsEstudio As DsEstudio = srv.CargarEstudio(idEstudio)

        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        idMonitoreo = dsEstudio.TblEstudio(0).idMonitoreoActual

    End Sub

    ''' <summary>
    ''' Carga los estados de cada hijo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CargarEstados()

        'inicio de transaccion
        Dim db As IDataBase = CType( _
              LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' Both state reads share the transaction in db. Any failure rolls it back and rethrows,
        ' and Finally closes the connection either way.
        Try
            db.BeginTran()
            Dim estadoImpacto, estadoPosible2 As EstadoPosible
            ' The same three identifiers go to both buttons as their instance parameters.
            Dim parametrosInstancia As New Dictionary(Of String, String)
            parametrosInstancia.Add("IdEmpresa", CStr(idEmpresa))
            parametrosInstancia.Add("IdEstudio", CStr(idEstudio))
            parametrosInstancia.Add("TipoPlan", CStr(tipoPlan))
            ' The state instance is looked up by the study id, the methodology and the step name.
            estadoImpacto = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinirImpactoAmenaza", db)
            Me.bapDefinirImpactoAmenaza.FijarEstado("DefinirImpactoAmenaza", estadoImpacto, parametrosInstancia)
            estadoPosible2 = ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "IngresarAccionCorrectiva", db)
            Me.bapDiseñarAccionesCorrectivas.FijarEstado("IngresarAccionCorrectiva", estadoPosible2, parametrosInstancia)

            'Fijar el estado del botón Diseñar Acciones Correctivas
            If (estadoImpacto <> EstadoPosible.PuedeReingresar) Then
                ' The corrective-action button stays enabled only while the impact step is in the
                ' PuedeReingresar state; otherwise it is disabled after FijarEstado has set it.
                Me.bapDiseñarAccionesCorrectivas.Habilitar(False)
            End If
            'fin transaccion
            db.CommitTran()
            'fin de inicializacion de transaccion

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Consulta existencia del Plan de Mejoramiento General
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <remarks></remarks>
    Sub consultarPlanMejoramientoGeneral(ByVal idEstudio As Integer)

        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        Dim dsPlanMejoramientoGeneral As DsPlanMejoramientoGeneral

        Dim srvEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = _
        CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), _
             ISistemaGestionRiesgosEtapaCuatro)

        Dim srvEtapaSiete As ISistemaGestionRiesgosEtapaSiete = _
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                     ISistemaGestionRiesgosEtapaSiete)

        ' The lookup always uses the risk mitigation plan type, whatever tipoPlan holds.
        dsPlanMejoramientoGeneral = srvEtapaSiete.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo( _
        idEstudio, Enumerados.TipoPlan.PlanMitigacionRiesgos)

        ' Exactly one existing plan means its threat rows are refreshed; zero plans, or more than
        ' one, leads to creating a new general plan.
        If (dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral.Count = 1) Then
            ' The id is kept in lblIdPlanMejoramientoGeneral and read back from there for the
            ' threat query.
            Me.lblIdPlanMejoramientoGeneral.Text = CStr(dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral)

            dsPlanMejoramientoAmenaza = srvEtapaCuatro.ConsultarExistenciaPlanMejoramientoAmenaza( _
                CType(lblIdPlanMejoramientoGeneral.Text, Integer), idEstudio)

            actualizarPlanMejoramientoAmenaza(dsPlanMejoramientoAmenaza)

        Else

            CrearPlanMejoramientoGeneral()

        End If

    End Sub

    ''' <summary>
    ''' Crear el plan de mejoramiento general
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub CrearPlanMejoramientoGeneral()
        'crear un nuevo tblPlanMejoramientoGeneral
        Dim idPlanMejoramientoGeneral As Integer
        ' A one-row dataset describes the new plan, and saving it returns the new plan's id.
        Dim dsPlanMejoramientoGeneral As New DsPlanMejoramientoGeneral
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral.AddTblPlanMejoramientoGeneralRow( _
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral.NewTblPlanMejoramientoGeneralRow())

        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idEstudio = idEstudio
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).tipoPlan = Enumerados.TipoPlan.PlanMitigacionRiesgos
        ' idMonitoreo was set by obtenerNombreEmpresaAndEstudio earlier in the same first-load
        ' request.
        dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idMonitoreo = idMonitoreo

        Dim srvEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = _
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), _
                     ISistemaGestionRiesgosEtapaCuatro)

        ' The returned id links the threat rows created next.
        idPlanMejoramientoGeneral = CInt(srvEtapaCuatro.GuardarPlanMejoramientoGeneral(dsPlanMejoramientoGeneral))

        '--------------------------
        'Actualizar TblPlanMejoramientoAmenaza
        Call crearPlanMejoramientoAmenaza(idPlanMejoramientoGeneral)
        '--------------------------
    End Sub

    ''' <summary>
    ''' Creacion del plan de mejoramiento de amenaza que tenga un pe mayor de uno
    ''' </summary>
    ''' <remarks></remarks>
    Sub crearPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer)
        Dim dsEstudioAmenaza As DsEstudioAmenaza
        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        Dim idEstudioAmenaza As Integer
        Dim indice As Integer

        Dim srvEtapaSiete As ISistemaGestionRiesgosEtapaSiete = _
                        CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                         ISistemaGestionRiesgosEtapaSiete)

        ' Only threats of the current monitoring with PE above one get a plan row; if there are
        ' none, an empty dataset is saved.
        dsEstudioAmenaza = srvEtapaSiete.ConsultarAmenazasDeMonitoreoConPEMayorDeUno(idEmpresa, idEstudio, idMonitoreo)

        dsPlanMejoramientoAmenaza = New DsPlanMejoramientoAmenaza
        ' indice follows the row just added, because each row is appended to the end; after the
        ' third threat it is 3.
        indice = 0

        For Each itemRow As DsEstudioAmenaza.TblEstudioAmenazaRow In dsEstudioAmenaza.TblEstudioAmenaza
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow(dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)

            idEstudioAmenaza = itemRow.idEstudioAmenaza

            ' Id 0 marks the row as new.
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idPlanMejoramientoAmenaza = 0
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idPlanMejoramientoGeneral = idPlanMejoramientoGeneral
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idEstudioAmenaza = idEstudioAmenaza

            ' A null scenario stays null in the new row.
            If (Not itemRow.IsidEstudioEscenarioNull()) Then
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idEstudioEscenario = itemRow.idEstudioEscenario
            End If

            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).pertenece = True

            indice = indice + 1
        Next

        Try
            ' A business-logic exception from the save is caught and ignored, so the page still
            ' loads; other exceptions propagate.
            srvEtapaSiete.GuardarPlanMejoramientoMonitoreoAmenaza(dsPlanMejoramientoAmenaza)
        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    ''' <summary>
    ''' Actualiza el plan de mejoramiento de amenaza que tenga un pe mayor de uno
    ''' </summary>
    ''' <remarks></remarks>
    Sub actualizarPlanMejoramientoAmenaza(ByVal existePlanAmenaza As DsPlanMejoramientoAmenaza)

        Dim dsPlanMejoramientoGeneral As DsPlanMejoramientoGeneral
        Dim indice As Integer
        Dim idPlanMejoramientoGeneral As Object
        Dim idEstudioAmenaza As Integer
        Dim idEstudioEscenario As Integer

        Dim dsPlanMejoramientoAmenaza As DsPlanMejoramientoAmenaza
        Dim valorProteccion As Integer

        Dim srvEtapaCuatroConsulta As ISistemaGestionRiesgosEtapaCuatro = _
        CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), _
             ISistemaGestionRiesgosEtapaCuatro)

        Dim srvEtapaSiete As ISistemaGestionRiesgosEtapaSiete = _
                    CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                         ISistemaGestionRiesgosEtapaSiete)

        Dim srvEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        srvEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), _
             ISistemaGestionRiesgosEtapaCuatro)

        ' The general plan is queried again and its first row is used; the caller has already
        ' confirmed that exactly one exists.
        dsPlanMejoramientoGeneral = srvEtapaSiete.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo( _
                    idEstudio, Enumerados.TipoPlan.PlanMitigacionRiesgos)

        'crear pma
        idPlanMejoramientoGeneral = dsPlanMejoramientoGeneral.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral
        dsPlanMejoramientoAmenaza = New DsPlanMejoramientoAmenaza
        indice = 0
        For Each itemRow As DsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenazaRow In existePlanAmenaza.TblPlanMejoramientoAmenaza.Rows
            'Se consulta el estudio de amenaza se optiene el valorProteccion
            idEstudioAmenaza = itemRow.idEstudioAmenaza

            ' Reset for each row, so a null scenario is sent as 0 instead of the previous row's
            ' value.
            idEstudioEscenario = 0

            If (Not itemRow.IsidEstudioEscenarioNull()) Then
                idEstudioEscenario = itemRow.idEstudioEscenario
            End If

            Dim dsEstudioAmenazaNew As DsEstudioAmenaza
            dsEstudioAmenazaNew = srvEtapaSiete.ConsultarValorProteccionAmenazaEnMonitoreo(idEmpresa, idEstudio, idMonitoreo, idEstudioAmenaza, idEstudioEscenario)

            ' When no protection value is found, the threat is treated as within the acceptable
            ' level.
            If (dsEstudioAmenazaNew.TblEstudioAmenaza.Count > 0) Then
                valorProteccion = dsEstudioAmenazaNew.TblEstudioAmenaza(0).valorProteccion
            Else
                valorProteccion = Enumerados.ValorProteccion.DentroDeLoAceptable
            End If

            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.AddTblPlanMejoramientoAmenazaRow( _
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza.NewTblPlanMejoramientoAmenazaRow)


            ' The four branches reduce to this: pertenece is True when the protection value is not
            ' acceptable and False when it is, while the existing id only decides between update
            ' and insert. For example, a row with id 12 whose threat is now acceptable is sent
            ' with pertenece False, and a row with id 0 and an unacceptable value is sent as a new
            ' member.
            If (itemRow.idPlanMejoramientoAmenaza <> 0 And valorProteccion <> Enumerados.ValorProteccion.DentroDeLoAceptable) Then
                'update 
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).pertenece = True

            ElseIf (itemRow.idPlanMejoramientoAmenaza = 0 And valorProteccion <> Enumerados.ValorProteccion.DentroDeLoAceptable) Then
                'insert
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).pertenece = True

            ElseIf (itemRow.idPlanMejoramientoAmenaza <> 0 And valorProteccion = Enumerados.ValorProteccion.DentroDeLoAceptable) Then

                'update (delete)
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).pertenece = False

            ElseIf (itemRow.idPlanMejoramientoAmenaza = 0 And valorProteccion = Enumerados.ValorProteccion.DentroDeLoAceptable) Then
                'entra y sale
                dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).pertenece = False

            End If

            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idPlanMejoramientoGeneral = CInt(idPlanMejoramientoGeneral)
            ' The existing id is carried over so the save can tell existing rows (non-zero) from
            ' new ones (zero).
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idPlanMejoramientoAmenaza = itemRow.idPlanMejoramientoAmenaza
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idEstudioAmenaza = idEstudioAmenaza
            ' Unlike crearPlanMejoramientoAmenaza, this writes a null scenario as 0.
            dsPlanMejoramientoAmenaza.TblPlanMejoramientoAmenaza(indice).idEstudioEscenario = idEstudioEscenario

            indice = indice + 1

        Next

        Try
            ' As in crearPlanMejoramientoAmenaza, a business-logic exception from the save is
            ' swallowed.
            srvEtapaSiete.GuardarPlanMejoramientoMonitoreoAmenaza(dsPlanMejoramientoAmenaza)
        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the fields restored from the labels in Page_Load, which runs before this click
        ' handler.
        Response.Redirect("MonitoreoDeRiesgos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

End Class
