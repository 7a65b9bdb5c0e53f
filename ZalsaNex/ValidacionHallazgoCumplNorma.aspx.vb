' Lets a user validate one audit finding about compliance with a standard by recording the review
' date, what it was reviewed with and whether it was accepted. On first load it reads the company,
' chapter-office and finding ids from the query string, fills the headers and the edit fields from
' the audit service, and copies the ids into labels. Every later postback rebuilds the id fields
' from those labels. Saving sends a one-row dataset to the audit service, and on success the page
' offers a button back to the findings list for the same company and chapter office.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio

Public Class ValidacionHallazgoCumplNorma
    Inherits BasePage

    ''' <summary>
    ''' These ids live only for one request; Page_Load refills them from the hidden labels on every
    ''' postback.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idOficinaAuditoria As Integer
    Dim idCapituloOficinaAuditoria As Integer
    Dim idCapitulo As Integer
    Dim idHallazgoCumplimientoNorma As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden on each request so that it shows only when the current save
        ' fails.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The implicit conversion from the query-string text to Integer throws if the
                ' value is not numeric.
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdCapituloOficinaAuditoria")) Then
                idCapituloOficinaAuditoria = Request("IdCapituloOficinaAuditoria")
                lblIdCapituloOficinaAuditoria.Text = Request("IdCapituloOficinaAuditoria")
                ConsultarDatosOficinaAndCapitulo(idCapituloOficinaAuditoria)
            End If
            If Not IsNothing(Request("IdHallazgoCumplimientoNorma")) Then
                idHallazgoCumplimientoNorma = Request("IdHallazgoCumplimientoNorma")
                 CargarAnalisisHallazgo(idHallazgoCumplimientoNorma)
                 lblIdHallazgoCumplimientoNorma.Text = idHallazgoCumplimientoNorma
            End If
        End If
        ' This runs on every request, after the first-load block, and restores the ids from labels
        ' that keep their text across postbacks through view state.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdHallazgoCumplimientoNorma.Text <> "" Then
            idHallazgoCumplimientoNorma = lblIdHallazgoCumplimientoNorma.Text
        End If
        If lblIdCapituloOficinaAuditoria.Text <> "" Then
            idCapituloOficinaAuditoria = lblIdCapituloOficinaAuditoria.Text
        End If

    End Sub
    ''' <summary>
    ''' Only the first row is read, so a company id with no match throws on Item(0).
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim empresabo As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = empresabo.CargarEmpresa(codigoEmpresa)
        lblNombreEmpresa.Text = empresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub
    Protected Sub ConsultarDatosOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer)
        Dim auditoriaBO As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim DsIdentificadoresOficinaAndCapitulo As DsCapituloOficinaAuditoria
        DsIdentificadoresOficinaAndCapitulo = auditoriaBO.ConsultarIdentificadoresOficinaAndCapitulo(idCapituloOficinaAuditoria)
        lblIdCapitulo.Text = DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).idCapitulo
        lblIdOficinaAuditoria.Text = DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).idOficinaAuditoria

        ' When creadaPorUsuario is true the header reads "<lblOficina text>: 12-Centro" (for
        ' example, office 12 named Centro); otherwise it shows only the area name.
        If DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).creadaPorUsuario = True Then
            lblDatosOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblOficina")) & ": " & DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).idOficina & "-" & DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).nombreOficina
        Else
            lblDatosOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblArea")) + ": " + DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).nombreArea
        End If
        lblDatosOficina.Visible = True
        lblDatosCapitulo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblCapitulo")) & ": " & DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).idCapitulo & "-" & DsIdentificadoresOficinaAndCapitulo.TblCapituloOficinaAuditoria.Item(0).descripcionCapitulo
        lblDatosCapitulo.Visible = True

    End Sub

    Protected Sub CargarAnalisisHallazgo(ByVal idHallazgoCumplimientoNorma As Integer)
        Dim auditoriaBO As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim danHallazgo As DsHallazgoCumplimientoNorma
        danHallazgo = auditoriaBO.ConsultarHallazgoAuditoriaCumplimientoNormaPorId(idHallazgoCumplimientoNorma)
        gvHallazgos.DataSource = danHallazgo
        gvHallazgos.DataBind()
        gvHallazgos.Visible = True


        ' An auditor that is already recorded is shown and locked; without one, the box stays
        ' empty and editable.
        If Not danHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsauditorNull() = True Then
            txtAuditor.Text = danHallazgo.TblHallazgoCumplimientoNorma.Item(0).auditor
            txtAuditor.Enabled = False
        Else
            txtAuditor.Text = ""

        End If
        If Not danHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsfechaRevisionNull() = True Then
            ' The sentinel from ObtenerFechaNula is shown as an empty box, which mirrors the save
            ' path where an empty box is written back as that same sentinel.
            If (danHallazgo.TblHallazgoCumplimientoNorma.Item(0).fechaRevision = WebCambios.ObtenerFechaNula()) Then
                txtFechaRevision.Text = ""
            Else
                txtFechaRevision.Text = danHallazgo.TblHallazgoCumplimientoNorma.Item(0).fechaRevision
            End If
        Else
            txtFechaRevision.Text = ""
        End If
        If Not danHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsrevisadoConNull() = True Then
            txtRevisado.Text = danHallazgo.TblHallazgoCumplimientoNorma.Item(0).revisadoCon
        Else
            txtRevisado.Text = ""
        End If
        ' The radio values are "1" for accepted and "2" for not accepted, and no selection means
        ' null; btnGuardar maps them back the same way.
        If Not danHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsaceptadoNull() = True Then
            If (danHallazgo.TblHallazgoCumplimientoNorma.Item(0).aceptado = True) Then
                rbtAceptado.SelectedValue = 1
            Else
                rbtAceptado.SelectedValue = 2
            End If
        Else
            rbtAceptado.SelectedValue = ""
        End If

    End Sub

    ''' <summary>
    ''' This shows the calendar, and picking a date in cdFecha_SelectionChanged copies it into the
    ''' text box and hides the calendar again.
    ''' </summary>
    Protected Sub btnSeleccionarFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionarFecha.Click
        cdFecha.Visible = True
        txtRevisado.Focus()
    End Sub
    Protected Sub cdFecha_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFecha.SelectionChanged
        ' The date becomes text in the current culture, and ObtenerCadenaComoFechaSinHora parses
        ' it again at save time.
        txtFechaRevision.Text = cdFecha.SelectedDate
        cdFecha.Visible = False
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        ' The dataset gets a single fresh row. Only the id, revisadoCon, fechaRevision and
        ' aceptado are set below, and every other column keeps its default.
        Dim dan As New DsHallazgoCumplimientoNorma
        dan.TblHallazgoCumplimientoNorma.AddTblHallazgoCumplimientoNormaRow(dan.TblHallazgoCumplimientoNorma.NewTblHallazgoCumplimientoNormaRow)

        dan.TblHallazgoCumplimientoNorma.Item(0).idHallazgoCumplimientoNorma = CInt(lblIdHallazgoCumplimientoNorma.Text)

        ' An empty review field is stored as an empty string rather than null.
        If (txtRevisado.Text <> "") Then
            dan.TblHallazgoCumplimientoNorma.Item(0).revisadoCon = txtRevisado.Text
        Else
            dan.TblHallazgoCumplimientoNorma.Item(0).revisadoCon = ""
        End If

        If (txtFechaRevision.Text <> "") Then
            dan.TblHallazgoCumplimientoNorma.Item(0).fechaRevision = WebCambios.ObtenerCadenaComoFechaSinHora(txtFechaRevision.Text)
        Else
            dan.TblHallazgoCumplimientoNorma.Item(0).fechaRevision = WebCambios.ObtenerFechaNula()
        End If

        ' With no radio selected, aceptado is left unset on the row.
        If (rbtAceptado.SelectedValue <> "") Then
            dan.TblHallazgoCumplimientoNorma.Item(0).aceptado = (rbtAceptado.SelectedValue = "1")
        End If


        Dim auditoriaBO As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            ' Only ExceptionLogicaNegocio is caught and shown in ucErroresLN; any other exception
            ' escapes this handler. On success, the save button is hidden so the same data is not
            ' submitted again from this view.
            auditoriaBO.GuardarValidacionHallazgoAuditoriaCumplimientoNormas(dan)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids come from the fields that Page_Load restored from the labels, so the redirect
        ' keeps the company and chapter-office context on a postback.
        Response.Redirect("ListarHallazgosCumplNormas.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdCapituloOficinaAuditoria=" + idCapituloOficinaAuditoria.ToString)
    End Sub

End Class
