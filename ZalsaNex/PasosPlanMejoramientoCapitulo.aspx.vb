Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Web page that, on its first load, reads a company id and an audit-plan id from the request,
''' shows the company name, and brings the audit plan's improvement-plan chapters in line with the
''' chapters of the current audit. The ids are copied into labels and read back into the fields on
''' every request, so the link and back-button handlers can pass them on in the query string to the
''' next pages. The company id is read before the plan id because the chapter sync reads the company
''' field.
''' </summary>
Public Class PasosPlanMejoramientoCapitulo
    Inherits BasePage
    ''' <summary>
    ''' Fields start at zero on each request and are refilled from the labels at the end of
    ''' Page_Load.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                ' Implicit conversion from the request value; a non-numeric value throws here.
                idEmpresa = Request.Item("IdEmpresa")
                Me.CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request.Item("IdPlanAuditoria")) Then
                idPlanAuditoria = Request.Item("IdPlanAuditoria")
                lblIdPlanAuditoria.Text = idPlanAuditoria
                ' If IdEmpresa was absent, Me.idEmpresa is still 0 when this runs.
                Me.consultarPlanMejoramientoAuditoria(idPlanAuditoria)
            End If
        End If
        ' Runs on postbacks too, since only the label text is carried between requests.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
    End Sub
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim Servicio As IConfiguracionEmpresa
        Servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = Servicio.CargarEmpresa(IdEmpresa)
        ' Assumes the company lookup returned at least one row and uses the first.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    Sub consultarPlanMejoramientoAuditoria(ByVal idPlanAuditoria As Integer)
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsCapitulo As DsCapitulo = servicio.ConsultarPEdeCapitulosEnAuditoriaActual(Me.idEmpresa, idPlanAuditoria)
        'Validar cuales capitulos no han sido adicionados al plan y adicionarlos
        Dim dsCapituloPlanMejAAnte As DsPlanMejoramientoAuditoria
        ' Example: a chapter with valorProteccion 1 and exactly one plan row loses that row; one
        ' with any other value and no plan row gets a row added; other counts (such as 2 rows)
        ' leave the plan unchanged.
        For Each cap As DsCapitulo.TblCapituloRow In dsCapitulo.TblCapitulo
            dsCapituloPlanMejAAnte = servicio.ConsultarExistenciaDeCapituloEnPlanMejoramientoAuditoria(cap.idCapitulo, idPlanAuditoria)
            If cap.valorProteccion = 1 Then
                'Si debe proteger el capitulo, valida que el capitulo exista en el plan y si existe lo elimina
                If dsCapituloPlanMejAAnte.TblPlanMejoramientoAuditoria.Count = 1 Then
                    servicio.EliminarCapituloEnPlanMejoramientoAuditoria(dsCapituloPlanMejAAnte.TblPlanMejoramientoAuditoria.Item(0).idPlanMejoramientoAuditoria, idEmpresa)
                End If
            Else
                'El capitulo no debe ser protegido, Se debe validar su existencia y si no existe adicionarlo
                If dsCapituloPlanMejAAnte.TblPlanMejoramientoAuditoria.Count = 0 Then
                    servicio.AdicionarCapituloEnPlanMejoramientoAuditoria(idEmpresa, idPlanAuditoria, cap.idCapitulo)
                End If
            End If
        Next
    End Sub
    Protected Sub lnkDefinicionPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkDefinicionPlan.Click
        ' The plan id comes from the label, which holds the same value as the field after
        ' Page_Load.
        Response.Redirect("ListarCapitulosParaDefinirPlanMejoramiento.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)
    End Sub
    Protected Sub lnkPlaneacionSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkPlaneacionSeguimiento.Click
        Response.Redirect("ListarCapitulosParaPlaneacionSeguimiento.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)
    End Sub
    Protected Sub lnkEjecucionSeguimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkEjecucionSeguimiento.Click
        Response.Redirect("EjecutarSeguimientoAccionesMejCumplNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' The back link always sends Opcion=1.
        Response.Redirect("../PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanAuditoria=" + idPlanAuditoria.ToString + "&Opcion=" + 1.ToString)
    End Sub
End Class
