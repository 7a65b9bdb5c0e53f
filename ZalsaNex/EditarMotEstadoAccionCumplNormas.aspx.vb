' Lets a user create or edit a reason record attached to a norm-compliance improvement action, and
' shows the company name and the action summary alongside it. On first load the ids come from the
' query string and are written into labels. Each request then reads them back into the page
' fields, which start empty on every request. Saving builds a one-row typed dataset from the
' labels and the text box and passes it to the audit service. The redirect buttons forward the
' action and company ids to the next page.
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion




Public Class EditarMotEstadoAccionCumplNormas
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request and hold real values only after Page_Load
    ''' refills them from the query string or from the id labels.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMotivoEstadoAccionAuditoria As Integer
    Private idAccionMejoramientoAuditoria As Integer

#Region " PAGE LOAD "

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = CInt(Request.Params("IdEmpresa"))
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
            End If

            ' Editing an existing reason also sets the action label and loads the action data
            ' inside CargarMotivoEstado. If the query string carries an action id as well, the
            ' next block overwrites that label and loads the action a second time.
            If Not IsNothing(Request.Params("IdMotivoEstadoAccionAuditoria")) Then
                idMotivoEstadoAccionAuditoria = CInt(Request.Params("IdMotivoEstadoAccionAuditoria"))
                lblIdMotivoEstadoAccionAuditoria.Text = idMotivoEstadoAccionAuditoria
                CargarMotivoEstado(idMotivoEstadoAccionAuditoria)
            End If

            ' Request(key) looks through the query string, form values, cookies and server
            ' variables, unlike the Params lookups above.
            If Not IsNothing(Request("idAccionMejoramientoAuditoria")) Then
                idAccionMejoramientoAuditoria = CInt(Request("idAccionMejoramientoAuditoria"))
                lblIdAccionMejoramientoAuditoria.Text = idAccionMejoramientoAuditoria
                ObtenerDatosAccion(idAccionMejoramientoAuditoria)
            End If


        End If

        ' This runs on postbacks too, so the button handlers see the ids stored in the labels. For
        ' example, a label holding "7" sets idEmpresa to 7.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdMotivoEstadoAccionAuditoria.Text <> "" Then
            idMotivoEstadoAccionAuditoria = CInt(lblIdMotivoEstadoAccionAuditoria.Text)
        End If

        If lblIdAccionMejoramientoAuditoria.Text <> "" Then
            idAccionMejoramientoAuditoria = CInt(lblIdAccionMejoramientoAuditoria.Text)
        End If
    End Sub

#End Region

#Region "CARGAR NOMBRE EMPRESA"

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servBO As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servBO.CargarEmpresa(IdEmpresa)

        ' Reads only the first row, so the service must return at least one row for this company
        ' id.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

#End Region

#Region "OBTENER DATOS ACCION CAPITULO"

    Protected Sub ObtenerDatosAccion(ByVal idAccionMejoramientoAuditoria As Integer)

        Dim servBO As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAccionMejoramientoCapitulo As DsAccionMejoramientoCapitulo

        dsAccionMejoramientoCapitulo = servBO.ConsultaAccionMejoramientoCumplNormaPorId(idAccionMejoramientoAuditoria)

        ' Builds text such as "<resource text>: 15 - <description>" from the first returned row.
        lblDatosAccionMejoramiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")) & ": " & dsAccionMejoramientoCapitulo.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria & " - " & dsAccionMejoramientoCapitulo.TblAccionMejoramientoCapitulo(0).descripcionAccion


    End Sub

#End Region

#Region "CARGAR INFO MOTIVO ESTADO"

    Private Sub CargarMotivoEstado(ByVal idMotivoEstadoAccionAuditoria As Integer)

        Dim servBO As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsMotivoEstadoAccionAuditoria As DsMotivoEstadoAccionAuditoria
        dsMotivoEstadoAccionAuditoria = servBO.ConsultaMotivoEstadoAccionMejCumplNormasPorId(idMotivoEstadoAccionAuditoria)

        txtDescripcionMotivo.Text = dsMotivoEstadoAccionAuditoria.TblMotivoEstadoAccionAuditoria(0).motivo
        ' The action id here comes from the stored reason, not from the query string, so the
        ' action summary always matches the reason being edited.
        lblIdAccionMejoramientoAuditoria.Text = dsMotivoEstadoAccionAuditoria.TblMotivoEstadoAccionAuditoria(0).idAccionMejoramientoAuditoria
        ' The selected flag is not editable on this page. It is kept in a label so that a save
        ' writes back the existing value.
        lblSeleccionado.Text = dsMotivoEstadoAccionAuditoria.TblMotivoEstadoAccionAuditoria(0).seleccionado
        ' The label text is converted implicitly to the Integer parameter.
        ObtenerDatosAccion(lblIdAccionMejoramientoAuditoria.Text)

    End Sub


#End Region

#Region "PROCESOS"

    Protected Sub btnAgregarMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarMotivo.Click
        ' Saves only when every validator on the page passes.
        If Page.IsValid Then
            AgregarMotivo()
        End If

    End Sub

    Private Sub AgregarMotivo()

        Dim servBO As IAuditoriaSGR
        Dim dsMotivoEstadoAccion As New DsMotivoEstadoAccionAuditoria

        ' Adds one empty row so that index 0 exists for the assignments below.
        dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria.AddTblMotivoEstadoAccionAuditoriaRow(dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria.NewTblMotivoEstadoAccionAuditoriaRow())

        ' An empty reason-id label means a new record, sent with id 0 and not selected. Editing
        ' reason 42 with lblSeleccionado "True" sends id 42 and keeps the flag True.
        If lblIdMotivoEstadoAccionAuditoria.Text <> "" Then
            dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria = CInt(lblIdMotivoEstadoAccionAuditoria.Text)
            dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria(0).seleccionado = CBool((lblSeleccionado.Text))
        Else
            dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria(0).idMotivoEstadoAccionAuditoria = 0
            dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria(0).seleccionado = False
        End If

        dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria(0).idAccionMejoramientoAuditoria = lblIdAccionMejoramientoAuditoria.Text
        dsMotivoEstadoAccion.TblMotivoEstadoAccionAuditoria(0).motivo = txtDescripcionMotivo.Text

        servBO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Try
            ' Only ExceptionLogicaNegocio is caught and shown in the error control; any other
            ' exception propagates.
            servBO.GuardarMotivoEstadoAccionMejCumplNormas(dsMotivoEstadoAccion)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a successful save, only the add-another and back buttons stay visible, so the
            ' same data is not submitted twice.
            btnAgregarMotivo.Visible = False
            btnAdicionarOtroMotivo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ' Errores Logica de Negocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarMotivo.Visible = True
            btnAdicionarOtroMotivo.Visible = False
        End Try

    End Sub


    Protected Sub btnAdicionarOtraMotivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroMotivo.Click
        ' Omits the reason id, so the reloaded page opens in create mode for the same action and
        ' company.
        Response.Redirect("EditarMotEstadoAccionCumplNormas.aspx?IdAccionMejoramientoAuditoria=" & idAccionMejoramientoAuditoria & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to the URL stored under the session key "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Goes to the reason selection page for the same action and company.
        Response.Redirect("SelMotivoEstadoAccionCumplNormas.aspx?IdAccionMejoramientoAuditoria=" & idAccionMejoramientoAuditoria & "&IdEmpresa=" & idEmpresa)
    End Sub

#End Region

End Class
