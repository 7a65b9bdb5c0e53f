' Shows the first part of an audit report for one company and audit plan. On the first request it
' reads IdEmpresa and IdPlanAuditoria from the query string and shows the company name. It then
' binds the selected audit objectives, fills in the scope and the study found for the plan, and
' binds compliance percentages by area. The ids are copied into labels, and every Load, postbacks
' included, reads them back into the fields, because page fields start at zero on each request.
' The click handlers run after Load, so they use those restored fields to build the redirect URLs
' to the results page, part B and the printable report.
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes

Public Class InformeAuditoriaParteA
    Inherits BasePage

    ''' <summary>
    ''' Company id, filled from the query string on first load and from lblIdEmpresa on every load;
    ''' it stays 0 if neither has a value.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    ''' <summary>
    ''' Study id, set only from lblIdEstudio, which is filled only when the plan has a study, so
    ''' otherwise it stays 0.
    ''' </summary>
    Private idEstudio As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query value is converted implicitly to Integer, so a non-numeric value
                ' throws here.
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                Me.lblIdEmpresa.Text = idEmpresa
            End If


            ' Handled after IdEmpresa because CargarPlanAuditoria reads the idEmpresa field
            ' assigned above.
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                Me.lblIdPlanAuditoria.Text = idPlanAuditoria
                Me.CargarPlanAuditoria(idPlanAuditoria)
                Me.ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria)


            End If

        End If

        ' Runs on postbacks too: the labels keep their text across requests, so this restores the
        ' ids before any click handler reads them.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(Me.lblIdPlanAuditoria.Text)
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim blConf As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa
        dsEmpresa = blConf.CargarEmpresa(IdEmpresa)
        ' Reads only the first row, so an id with no company row makes this index fail.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub CargarPlanAuditoria(ByVal idPlanAuditoria As Integer)
        'Cargar Objetivos de auditoria del plan del proceso seleccionado en base de datos
        cargarObjetivosAuditoria(idEmpresa, idPlanAuditoria)
        cargarDatosGeneralesPlanAuditoria(idPlanAuditoria)

    End Sub

    Protected Sub cargarObjetivosAuditoria(ByVal idEmpresa As Integer, ByVal idPlanAuditoria As Integer)
        Dim bl As LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsObjAud As LogicaNegocio.DsObjetivoAuditoria = bl.ConsultarObjetivosAudSeleccionados(idPlanAuditoria)
        Me.gvObjetivos.DataSource = dsObjAud
        Me.gvObjetivos.DataBind()
    End Sub

    Protected Sub cargarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer)
        Dim blPlan As LogicaNegocio.PlaneacionAuditoria.IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim blAud As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsPlan As LogicaNegocio.DsPlanAuditoria = blPlan.ConsultarDatosGeneralesPlanAuditoria(idPlanAuditoria)
        Dim dsEstudio As LogicaNegocio.DsEstudioAuditoria

        ' A null scope is shown as a single space.
        If Not dsPlan.TblPlanAuditoria(0).IsalcanceNull Then
            Me.txtAlcanceAud.Text = dsPlan.TblPlanAuditoria(0).alcance
        Else
            Me.txtAlcanceAud.Text = " "
        End If

        dsEstudio = blAud.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        ' With no study found, lblIdEstudio stays empty, so idEstudio stays 0 and the report
        ' redirect sends an empty IdEstudio.
        If dsEstudio.TblEstudioAuditoria.Count > 0 Then
            Me.lblNombreProceso.Text = dsEstudio.TblEstudioAuditoria(0).idEstudio & " - " & dsEstudio.TblEstudioAuditoria(0).nombreEstudio
            Me.lblIdEstudio.Text = dsEstudio.TblEstudioAuditoria(0).idEstudio

        End If

    End Sub

    Protected Sub ConsultarPorcentajeCumplimientoControlesPorAreas(ByVal idPlanAuditoria As Integer)
        Dim blAud As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAreas As LogicaNegocio.DsEstudioArea
        dsAreas = blAud.ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria)
        ' An empty result hides the grid instead of binding it.
        If dsAreas.TblEstudioArea.Count <> 0 Then
            Me.gvAreas.DataSource = dsAreas
            Me.gvAreas.DataBind()
            Me.gvAreas.Visible = True
        Else
            Me.gvAreas.Visible = False
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("VerResultadosAuditoriaSGR.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" & idPlanAuditoria.ToString)
    End Sub

    Protected Sub lnkSiguiente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSiguiente.Click
        Response.Redirect("InformeAuditoriaParteB.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" & idPlanAuditoria.ToString)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteInformeAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa.ToString & "&IdPlanAuditoria=" & idPlanAuditoria.ToString & "&IdEstudio=" & Me.lblIdEstudio.Text)
    End Sub
End Class
