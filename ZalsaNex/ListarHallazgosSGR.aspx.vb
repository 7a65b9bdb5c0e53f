Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class ListarHallazgosSGR
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idEstudioAmenazaAuditoria As Integer
    Dim idEstudioOficinaAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hides the business-error panel at the start of every request, so errors show only for
        ' the request that raised them.
        ucErroresLN.Visible = False

        ' Query-string values are read only on the first load; hidden labels carry them across
        ' postbacks, since the fields below start at 0 on each request.
        If Not (IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            'para pruebas
            If (Not IsNothing(Request("IdEstudioAmenazaAuditoria"))) Then
                ' The grid is filled only on the first load, when the threat-audit study id is
                ' present; later postbacks rely on view state.
                idEstudioAmenazaAuditoria = Request("IdEstudioAmenazaAuditoria")
                ConsultarDatosHallazgosPorAmenaza(idEstudioAmenazaAuditoria)
            End If

            ' If a parameter is missing from the query string, its label stays empty, so the
            ' checks below skip it and the matching field stays 0.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudioAmenazaAuditoria.Text = Request("IdEstudioAmenazaAuditoria")
        End If

        ' Restores the ids from the labels on every request, including postbacks, so that the
        ' button and row handlers build their redirect URLs with the current values.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudioOficinaAuditoria.Text <> "" Then
            idEstudioOficinaAuditoria = CInt(lblIdEstudioOficinaAuditoria.Text)
        End If
        If lblIdEstudioAmenazaAuditoria.Text <> "" Then
            idEstudioAmenazaAuditoria = CInt(lblIdEstudioAmenazaAuditoria.Text)
        End If

    End Sub


    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        'se consultan los datos de la empresa actual
        Dim ConEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = ConEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads the name from the first returned row, so the company id must match an existing
        ' record.
        lblNombreEmpresa.Text = ds.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Protected Sub ConsultarDatosHallazgosPorAmenaza(ByVal idEstudioAmenazaAuditoria As Integer)
        Dim auditoriaSGRLN As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim ds As DsHallazgoCumplimientoControl
        ds = auditoriaSGRLN.ConsultarHallazgosAuditoriaPorAmenaza(idEstudioAmenazaAuditoria)
        ' With findings, the office-audit study id comes from the first finding row; with none, it
        ' comes from the threat-audit study record instead. Either way the Back button gets a
        ' value.
        If ds.TblHallazgoCumplimientoControl.Count <> 0 Then
            gvHallazgos.DataSource = ds
            gvHallazgos.DataBind()
            gvHallazgos.Visible = True
            lblIdEstudioOficinaAuditoria.Text = ds.TblHallazgoCumplimientoControl.Item(0).idEstudioOficinaAuditoria
        Else
            'no hay registros
            gvHallazgos.Visible = False
            lblIdEstudioOficinaAuditoria.Text = auditoriaSGRLN.ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria(idEstudioAmenazaAuditoria).TblEstudioAmenazaOficina.Item(0).idEstudioOficinaAuditoria
        End If
    End Sub


    Protected Sub gvHallazgos_RowCommand(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvHallazgos.RowCommand
        Try
            If (e.CommandName = "EDITAR HALLAZGO") Then
                Dim idHallazgoCumplimientoControl As Integer
                ' CommandArgument carries the finding id of the clicked row; it is converted
                ' implicitly to Integer.
                idHallazgoCumplimientoControl = e.CommandArgument()
                ' Every finding redirect also passes the threat-audit study and company ids, so
                ' the target page can return to this list.
                Response.Redirect("EditarHallazgoAuditoriaSGR.aspx?IdHallazgoCumplimientoControl=" & idHallazgoCumplimientoControl & "&IdEstudioAmenazaAuditoria=" & idEstudioAmenazaAuditoria & "&IdEmpresa=" & idEmpresa)
            ElseIf (e.CommandName = "ANALISIS HALLAZGO") Then
                Dim idHallazgoCumplimientoControl As Integer
                idHallazgoCumplimientoControl = e.CommandArgument()
                Response.Redirect("AnalisisHallazgoCumplControl.aspx?IdHallazgoCumplimientoControl=" & idHallazgoCumplimientoControl & "&IdEstudioAmenazaAuditoria=" & idEstudioAmenazaAuditoria & "&IdEmpresa=" & idEmpresa)
            ElseIf (e.CommandName = "VALIDACION HALLAZGO") Then
                Dim idHallazgoCumplimientoControl As Integer
                idHallazgoCumplimientoControl = e.CommandArgument()
                Response.Redirect("ValidacionHallazgoCumplControl.aspx?IdHallazgoCumplimientoControl=" & idHallazgoCumplimientoControl & "&IdEstudioAmenazaAuditoria=" & idEstudioAmenazaAuditoria & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes back to the control-compliance view for the office-audit study restored in
        ' Page_Load, which is 0 if its label was never set.
        Response.Redirect("VerCumplimientoControlesPorAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioOficinaAuditoria=" & idEstudioOficinaAuditoria)
    End Sub

    Protected Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        ' Opens the finding editor without a finding id, unlike the edit row command.
        Response.Redirect("EditarHallazgoAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenazaAuditoria=" & idEstudioAmenazaAuditoria)
    End Sub

End Class
