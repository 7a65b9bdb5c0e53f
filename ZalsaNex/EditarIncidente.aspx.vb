Imports Com.Alvozo.LogicaNegocio

Partial Public Class EditarIncidente
    Inherits BasePage

#Region "Variables"

    ''' <summary>
    ''' Instance fields start at zero on every request, so Page_Load restores them from the label
    ''' texts, which persist across postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idIncidenteSeguridad As Integer
    Private idEstudioAmenaza As Integer
    Private idEstudio As Integer

#End Region

#Region "Metodos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on every request; the save handler shows it again only when the service raises a
        ' business error.
        ucErroresLN.Visible = False
        ' Only the first request reads the query string; postbacks rebuild the ids from the labels
        ' further down.
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdIncidenteSeguridad")) Then
                idIncidenteSeguridad = CInt(Request.Params("IdIncidenteSeguridad"))
                CargarIncidente(idIncidenteSeguridad)
            End If

            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = CInt(Request("IdEstudioAmenaza"))
                ' Runs before IdEmpresa is read, and it fills lblIdEmpresa with the threat's own
                ' company, which the label check below then copies over the query-string value.
                CargarNombreAmenaza(idEstudioAmenaza)
            End If

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            ' The labels carry the raw ids into later postbacks and into the redirect URLs built
            ' by the buttons.
            lblIdIncidenteSeguridad.Text = Server.HtmlEncode(Request.Params("IdIncidenteSeguridad"))
            lblIdEstudioAmenaza.Text = Server.HtmlEncode(Request("IdEstudioAmenaza"))
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))
        End If

        ' Converts the saved text back to a number, so a label holding "12" gives 12 on every
        ' postback.
        If lblIdIncidenteSeguridad.Text <> "" Then
            idIncidenteSeguridad = CInt(lblIdIncidenteSeguridad.Text)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        End If

    End Sub

    ''' <summary>
    ''' Only the first row of the returned dataset is read, so the service must return at least one
    ''' row for the id.
    ''' </summary>
    Private Sub CargarIncidente(ByVal idIncidenteSeguridad As Integer)

        Dim ds As DsIncidenteSeguridad
        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)

        ds = servicio.CargarIncidenteSeguridad(idIncidenteSeguridad)

        txtDescripcionIncidente.Text = ds.TblIncidenteSeguridad(0).descripcionIncidente
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the form and hands it to the service, then swaps the visible
    ''' buttons according to the outcome.
    ''' </summary>
    Protected Sub btnAgregarIncidente_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles btnAgregarIncidente.Click

        If Not Page.IsValid Then
            Return
        End If

        Dim ds As New DsIncidenteSeguridad

        ' The row must exist before the index-0 assignments below can reach it.
        ds.TblIncidenteSeguridad.AddTblIncidenteSeguridadRow(ds.TblIncidenteSeguridad.NewTblIncidenteSeguridadRow)

        If lblIdIncidenteSeguridad.Text <> "" Then
            ds.TblIncidenteSeguridad(0).idIncidenteSeguridad = CInt(lblIdIncidenteSeguridad.Text)
        Else
            ' Zero marks a page that was opened without IdIncidenteSeguridad.
            ds.TblIncidenteSeguridad(0).idIncidenteSeguridad = 0
        End If

        ds.TblIncidenteSeguridad(0).idEstudioAmenaza = CInt(lblIdEstudioAmenaza.Text)
        ds.TblIncidenteSeguridad(0).descripcionIncidente = txtDescripcionIncidente.Text
        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        Try
            servicio.GuardarIncidenteSeguridad(ds)

            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))

            lblExito.Visible = True
            ' After a successful save, the buttons switch from saving to adding another incident
            ' or going back.
            btnAgregarIncidente.Visible = False
            btnAdicionarOtroIncidente.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarIncidente.Visible = True
            btnAdicionarOtroIncidente.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Fills the company id, the threat description and idEstudio from the threat record, then
    ''' loads the study and company names. Any exception stops the remaining steps, leaves the
    ''' unfilled labels as they were, and lets the page load.
    ''' </summary>
    Private Sub CargarNombreAmenaza(ByVal IdEstudioAmenaza As Integer)

        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos _
            = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        Try
            Dim dsAmenaza As DsEstudioAmenaza = servicio.ConsultarEstudioAmenazaPoridEstudioAmenaza(IdEstudioAmenaza)

            lblIdEmpresa.Text = CStr(dsAmenaza.TblEstudioAmenaza(0).idEmpresa)
            ' The description is shown after a " :  " separator, so "Fire" appears as " :  Fire".
            lblDescripcionAmenaza.Text = " :  " + dsAmenaza.TblEstudioAmenaza(0).descripcionAmenaza
            idEstudio = dsAmenaza.TblEstudioAmenaza(0).idEstudio

            obtenerNombreEmpresaAndEstudio(idEstudio)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Uses the stage-one service, not stage two, and reads only the first row of the study
    ''' dataset.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim servicio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno _
            = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        Dim ds As DsEstudio = servicio.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

    End Sub

    Protected Sub btnAdicionarOtroIncidente_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles btnAdicionarOtroIncidente.Click

        ' Omits IdIncidenteSeguridad, so the reloaded page starts with an empty description for
        ' the same threat, company and study.
        Response.Redirect("EditarIncidente.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles btnCancelar.Click

        ' Returns to whatever URL another page stored under "paginaVolver" in the session.
        Response.Redirect(CStr(Session("paginaVolver")))

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles btnVolver.Click

        Response.Redirect("DocumentarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub cvDescripcionIncidente_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) _
Handles cvDescripcionIncidente.ServerValidate

        ' Validates by comparing the text's length with the textbox's MaxLength.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescripcionIncidente.MaxLength)
        ' The resource text receives MaxLength as its {0}, so a limit of 500 puts 500 into the
        ' message.
        cvDescripcionIncidente.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDescripcionIncidente.MaxLength)

    End Sub
#End Region

End Class
