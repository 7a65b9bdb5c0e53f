' Shows one control-compliance audit finding and records its validation: what it was reviewed
' with, the review date and whether it was accepted. On the first request, ids from the query
' string load the company name and the finding into the grid and fields, and are copied into
' labels. On every request, Page_Load reads the ids back from those labels, because page fields
' start empty on each postback. Saving builds a one-row dataset from the form and passes it to the
' audit service. The back button then redirects to the findings list with the company and study
' ids.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Partial Class ValidacionHallazgoCumplControl
    Inherits BasePage

#Region "Variables"

    ''' <summary>
    ''' Instance fields are zero at the start of every request, so Page_Load refills them from the
    ''' labels before any click handler runs.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idEstudioAmenazaAuditoria As Integer
    Dim idEstudioOficinaAuditoria As Integer
    Dim idHallazgoCumplimientoControl As Integer

#End Region

#Region "Eventos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The Visible setting persists across postbacks, so the error control is hidden again here
        ' to clear errors shown by an earlier failed save.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt raises an exception when the query value is not numeric.
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudioAmenazaAuditoria")) Then
                idEstudioAmenazaAuditoria = CInt(Request("IdEstudioAmenazaAuditoria"))
                lblIdEstudioAmenazaAuditoria.Text = Request("IdEstudioAmenazaAuditoria")
            End If
            If Not IsNothing(Request("IdHallazgoCumplimientoControl")) Then
                idHallazgoCumplimientoControl = CInt(Request("IdHallazgoCumplimientoControl"))
                CargarAnalisisHallazgo(idHallazgoCumplimientoControl)
                lblIdHallazgoCumplimientoControl.Text = CStr(idHallazgoCumplimientoControl)
            End If
        End If

        ' The labels keep their text across postbacks, so this restores the ids that
        ' btnVolver_Click needs on later requests.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdHallazgoCumplimientoControl.Text <> "" Then
            idHallazgoCumplimientoControl = CInt(lblIdHallazgoCumplimientoControl.Text)
        End If
        If lblIdEstudioAmenazaAuditoria.Text <> "" Then
            idEstudioAmenazaAuditoria = CInt(lblIdEstudioAmenazaAuditoria.Text)
        End If
    End Sub

#End Region

#Region "Funciones"

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads row 0 directly, so the company dataset must contain at least one row.
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub CargarAnalisisHallazgo(ByVal idHallazgoCumplimientoControl As Integer)
        Dim daoAuditoria As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim ds As DsHallazgoCumplimientoControl = daoAuditoria.ConsultarHallazgoAuditoriaCumplimientoControlPorId(idHallazgoCumplimientoControl)
        gvHallazgos.DataSource = ds
        gvHallazgos.DataBind()
        gvHallazgos.Visible = True
        ' The finding dataset is read only at row 0, so an id with no matching row would fail
        ' here.
        If Not ds.TblHallazgoCumplimientoControl(0).IsauditorNull Then
            txtAuditor.Text = ds.TblHallazgoCumplimientoControl(0).auditor
            ' Once an auditor is recorded, the field is locked; it stays editable only when the
            ' auditor is null.
            txtAuditor.Enabled = False
        Else
            txtAuditor.Text = ""
        End If
        If Not ds.TblHallazgoCumplimientoControl(0).IsfechaRevisionNull Then
            ' A date equal to the WebCambios null-date value shows as blank, which matches
            ' btnGuardar_Click storing that value when the date box is empty.
            If ds.TblHallazgoCumplimientoControl(0).fechaRevision = WebCambios.ObtenerFechaNula Then
                txtFechaRevision.Text = ""
            Else
                txtFechaRevision.Text = CStr(ds.TblHallazgoCumplimientoControl(0).fechaRevision)
            End If
        Else
            txtFechaRevision.Text = ""
        End If
        If Not ds.TblHallazgoCumplimientoControl(0).IsrevisadoConNull Then
            txtRevisado.Text = ds.TblHallazgoCumplimientoControl(0).revisadoCon
        Else
            txtRevisado.Text = ""
        End If
        If Not ds.TblHallazgoCumplimientoControl(0).IsaceptadoNull Then
            ' Radio values map as "1" for accepted, "2" for not accepted and "" for no choice; the
            ' save path treats only "1" as true.
            If ds.TblHallazgoCumplimientoControl(0).aceptado Then
                rbtAceptado.SelectedValue = CStr(1)
            Else
                rbtAceptado.SelectedValue = CStr(2)
            End If
        Else
            rbtAceptado.SelectedValue = ""
        End If

    End Sub

#End Region

    Protected Sub btnSeleccionarFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionarFecha.Click
        ' The calendar stays hidden until requested and is hidden again once a date is picked.
        cdFecha.Visible = True
        txtRevisado.Focus()
    End Sub

    Protected Sub cdFecha_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFecha.SelectionChanged
        ' CStr formats the date with its time part, and the save path removes the time through
        ' ObtenerCadenaComoFechaSinHora.
        txtFechaRevision.Text = CStr(cdFecha.SelectedDate)
        cdFecha.Visible = False
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim daoAuditoria As IAuditoriaSGR
        Dim ds As New DsHallazgoCumplimientoControl
        ' A new empty row is added first so that index 0 exists for the assignments below.
        ds.TblHallazgoCumplimientoControl.AddTblHallazgoCumplimientoControlRow(ds.TblHallazgoCumplimientoControl.NewTblHallazgoCumplimientoControlRow)

        ds.TblHallazgoCumplimientoControl(0).idHallazgoCumplimientoControl = CInt(lblIdHallazgoCumplimientoControl.Text)
        If txtRevisado.Text <> "" Then
            ds.TblHallazgoCumplimientoControl(0).revisadoCon = txtRevisado.Text
        Else
            ds.TblHallazgoCumplimientoControl(0).revisadoCon = ""
        End If
        If txtFechaRevision.Text <> "" Then
            ds.TblHallazgoCumplimientoControl(0).fechaRevision = WebCambios.ObtenerCadenaComoFechaSinHora(txtFechaRevision.Text)
        Else
            ds.TblHallazgoCumplimientoControl(0).fechaRevision = WebCambios.ObtenerFechaNula()
        End If
        ' With no radio choice, aceptado is not assigned on the new row.
        If rbtAceptado.SelectedValue <> "" Then
            ds.TblHallazgoCumplimientoControl(0).aceptado = (rbtAceptado.SelectedValue = "1")
        End If


        daoAuditoria = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Try
            ' After a successful save, the save button is hidden and the back button is shown; a
            ' business-logic exception is listed in the error control instead, and any other
            ' exception is not caught here.
            daoAuditoria.GuardarValidacionHallazgoAuditoriaCumplimientoControles(ds)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False
        Catch excepcionLogica As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLogica)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the ids that Page_Load restored from the labels, because fields set on the first
        ' request are gone by this postback.
        Response.Redirect("ListarHallazgosSGR.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudioAmenazaAuditoria=" & CStr(idEstudioAmenazaAuditoria))
    End Sub
End Class
