' Shows a study's name and its company's name, and links to guide generation, stage six reports or
' the main risk page, passing IdEmpresa and IdEstudio in each query string. On first load the ids
' come from the request and are copied into two labels. On every request they are read back from
' those labels, because the page's fields start empty each time.
Imports Com.Alvozo.Comunes.Constantes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.TablasCatalogo
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class EtapaSeis
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' If a query value is absent, its field stays 0, and 0 is written to the label.
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CType(Request.Item("IdEmpresa"), System.Int32)
            End If
            If Not IsNothing(Request.Item("IdEstudio")) Then
                idEstudio = CType(Request.Item("IdEstudio"), System.Int32)
                ' Study and company names are loaded only when IdEstudio is given.
                ObtenerdatosDeEstudioYEmpresa(idEstudio)
            End If
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, System.Int32)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, System.Int32)
        End If
        ' These image buttons post straight to the target page instead of using a redirect
        ' handler.
        Me.imgGenerarGuias.PostBackUrl = "GenerarGuiasAutocontrol.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio
        Me.imgReportes.PostBackUrl = "ReportesEtapaSeis.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio
    End Sub

    Protected Sub lnkUrlGenerarGuias_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlGenerarGuias.Click
        ' Uses the fields that Page_Load has just restored, since Load runs before click events.
        Dim pagReportes As String = "GenerarGuiasAutocontrol.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio
        Response.Redirect(pagReportes)
    End Sub

    Protected Sub lnkUrlReporteEtapaSeis_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlReporteEtapaSeis.Click
        Dim pagReportes As String = "ReportesEtapaSeis.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio
        Response.Redirect(pagReportes)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Dim pagSGR As String = "PaginaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio
        Response.Redirect(pagSGR)
    End Sub

    Protected Sub ObtenerdatosDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim sEstudio As ISistemaGestionRiesgosEtapaUno
        sEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = sEstudio.CargarEstudio(idEstudio)
        ' Expects the loaded study to have at least one row in TblEstudio.
        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
    End Sub

End Class
