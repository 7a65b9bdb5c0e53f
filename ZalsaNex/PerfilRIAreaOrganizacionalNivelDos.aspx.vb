' Shows the inherent-risk profile of one organizational area within a study, one step below the
' area list and one step above the per-level detail page. On first load it reads IdEstudio and
' IdArea from the request and finds the company through the study. It then fills the area totals,
' the per-level counts and links, and the chart report. The ids are written into labels, and every
' Page_Load reads them back into the fields so the click handlers can build their redirect query
' strings. Each level link sends the stored area-threat id and level id to the third-level page.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.Configuracion
Public Class PerfilRIAreaOrganizacionalNivelDos
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request. Page_Load restores idEstudio, idEmpresa and
    ''' idArea from the labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idArea As Integer
    Dim idNivel As Integer
    ''' <summary>
    ''' idNivel and idEstudioAmenazaArea are set only in the level link handlers, just before they
    ''' redirect.
    ''' </summary>
    Dim idEstudioAmenazaArea As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CType(Request("IdEstudio"), Integer)
                ' ConsultarEmpresa also writes lblIdEmpresa and the company and study name labels.
                ' When IdEstudio is absent, idEstudio and idEmpresa stay 0.
                idEmpresa = CType(ConsultarEmpresa(idEstudio), Integer)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            If Not IsNothing(Request("IdArea")) Then
                idArea = CInt(Request("IdArea"))
                ' LlenarNivelRiesgoInherente reads lblIdEmpresa.Text, so it depends on
                ' ConsultarEmpresa having filled that label in the block above.
                LlenarDatosArea(idEstudio, idArea)
                LlenarNivelRiesgoInherente(idEstudio, idArea)
            End If
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdArea.Text = Request("IdArea")

            Dim svcRiesgoInherente As IConfiguracionElementoSGR
            Dim dsRI As DsRiesgoInherente

            svcRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
            dsRI = svcRiesgoInherente.ConsultarRiesgoInherente(idEmpresa)

            ' Rows are mapped by position, not in order: row 0 goes to lblNivel1, row 1 to
            ' lblNivel4, row 2 to lblNivel2 and row 3 to lblNivel3. The table needs at least four
            ' rows or the indexing throws.
            lblNivel1.Text = CStr(dsRI.TblRiesgoInherente.Rows(0)("descripcion"))
            lblNivel4.Text = CStr(dsRI.TblRiesgoInherente.Rows(1)("descripcion"))
            lblNivel2.Text = CStr(dsRI.TblRiesgoInherente.Rows(2)("descripcion"))
            lblNivel3.Text = CStr(dsRI.TblRiesgoInherente.Rows(3)("descripcion"))
        End If

        ' This runs on every request, postbacks included. The labels carry the ids between
        ' requests, so the handlers below see the values loaded on first display.
        If lblIdEstudio.Text <> "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        Else
            ' If the company label is empty, the company is looked up again from idEstudio, and
            ' the name labels are refilled as a side effect.
            idEmpresa = CType(ConsultarEmpresa(idEstudio), Integer)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CType(lblIdArea.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Uses only the first study row. It returns idEmpresa as Object, and the callers convert it to
    ''' Integer.
    ''' </summary>
    Public Function ConsultarEmpresa(ByVal idEstudio As Integer) As Object
        Dim svcSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As com.alvozo.logicanegocio.DsEstudio
        svcSistemaGestionRiesgos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dsEstudio = svcSistemaGestionRiesgos.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = CStr(dsEstudio.TblEstudio(0).idEmpresa)
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        Return dsEstudio.TblEstudio(0).idEmpresa
    End Function

    ''' <summary>
    ''' Fills the header labels from the first row returned for the study and area.
    ''' </summary>
    Private Sub LlenarDatosArea(ByVal idEstudio As Integer, ByVal idArea As Integer)
        Dim svcSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaDos
        Dim dsNivelRiesgoArea As DsEstudioAmenazaArea
        svcSistemaGestionRiesgos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        dsNivelRiesgoArea = svcSistemaGestionRiesgos.ConsultarDatosArea(idEstudio, idArea)
        lblAmenazas.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(0).totalAmenazas)
        lblArea.Text = dsNivelRiesgoArea.TblEstudioAmenazaArea(0).nombreArea
        lblRiesgoInherente.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(0).RiesgoInherente)
        lblSignificadoRiesgo.Text = dsNivelRiesgoArea.TblEstudioAmenazaArea(0).significadoRiesgo
    End Sub
    ''' <summary>
    ''' For each row, idNivel 1 to 4 chooses which count label, link and level-id label are filled,
    ''' and makes that link visible. Other idNivel values are skipped. lblIdEstudioAmenazaArea is
    ''' shared by all four cases, so the last matched row wins. For example, with rows for levels 2
    ''' then 1, every link redirects with the level-1 row's idEstudioAmenazaArea.
    ''' </summary>
    Private Sub LlenarNivelRiesgoInherente(ByVal idEstudio As Integer, ByVal idArea As Integer)

        Dim svcSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaDos
        Dim dsNivelRiesgoArea As DsEstudioAmenazaArea
        Dim reporteNivel As ReporteGraficaPerfileriesgoInherentePorAreaNivel2
        svcSistemaGestionRiesgos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        dsNivelRiesgoArea = svcSistemaGestionRiesgos.ConsultarNivelRiesgoInherentePorArea(idEstudio, idArea)
        Dim cont As Integer = 0
        For Each row As DsEstudioAmenazaArea.TblEstudioAmenazaAreaRow In dsNivelRiesgoArea.TblEstudioAmenazaArea.Rows
            ' cont rises once per iteration, so indexing by cont reads the same row as the loop
            ' variable.
            Select Case dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idNivel
                Case 1
                    lblMuyAlto.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).nivelRiesgo)
                    lblIdEstudioAmenazaArea.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idEstudioAmenazaArea)
                    lnkNivelMuyAlto.Visible = True
                    lblIdNivelRojo.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idNivel)
                Case 2
                    lblAlto.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).nivelRiesgo)
                    lblIdEstudioAmenazaArea.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idEstudioAmenazaArea)
                    lnkNivelAlto.Visible = True
                    lblIdNivelAmarillo.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idNivel)
                Case 3
                    lblAceptable.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).nivelRiesgo)
                    lblIdEstudioAmenazaArea.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idEstudioAmenazaArea)
                    lnkNivelAceptable.Visible = True
                    lblIdNivelVerde.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idNivel)
                Case 4
                    lblAlta.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).nivelRiesgo)
                    lblIdEstudioAmenazaArea.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idEstudioAmenazaArea)
                    lnkNivelAlta.Visible = True
                    lblIdNivelNaranja.Text = CStr(dsNivelRiesgoArea.TblEstudioAmenazaArea(cont).idNivel)
            End Select
            cont = cont + 1
        Next
        ' Passes the study, area and company to the report shown in the viewer. The company comes
        ' from the label, not the field.
        reporteNivel = CType(rvReporteGraficaPerfileriesgoInherentePorAreaNivel2.Report, ReporteGraficaPerfileriesgoInherentePorAreaNivel2)
        reporteNivel.IdEstudio = idEstudio
        reporteNivel.IdArea = idArea
        reporteNivel.IdEmpresa = CInt(lblIdEmpresa.Text)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids come from the fields that Page_Load restored from the labels.
        Response.Redirect("PerfilRIAreaOrganizacional.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' The level id comes from the label that LlenarNivelRiesgoInherente filled for level 1.
    ''' </summary>
    Protected Sub lnkNivelMuyAlto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkNivelMuyAlto.Click
        idNivel = CInt(lblIdNivelRojo.Text)
        idEstudioAmenazaArea = CInt(lblIdEstudioAmenazaArea.Text)
        Response.Redirect("PerfilRIAreaOrganizacionalNivelTres.aspx?IdEstudioAmenazaArea=" & idEstudioAmenazaArea & "&IdNivel=" & idNivel)
    End Sub

    Protected Sub lnkNivelAlto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkNivelAlto.Click

        idNivel = CInt(lblIdNivelAmarillo.Text)
        idEstudioAmenazaArea = CInt(lblIdEstudioAmenazaArea.Text)
        Response.Redirect("PerfilRIAreaOrganizacionalNivelTres.aspx?IdEstudioAmenazaArea=" & idEstudioAmenazaArea & "&IdNivel=" & idNivel)
    End Sub

    Protected Sub lnkNivelAceptable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkNivelAceptable.Click

        idNivel = CInt(lblIdNivelVerde.Text)
        idEstudioAmenazaArea = CInt(lblIdEstudioAmenazaArea.Text)
        Response.Redirect("PerfilRIAreaOrganizacionalNivelTres.aspx?IdEstudioAmenazaArea=" & idEstudioAmenazaArea & "&IdNivel=" & idNivel)
    End Sub

    Protected Sub lnkNivelAlta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkNivelAlta.Click
        idNivel = CInt(lblIdNivelNaranja.Text)
        idEstudioAmenazaArea = CInt(lblIdEstudioAmenazaArea.Text)
        Response.Redirect("PerfilRIAreaOrganizacionalNivelTres.aspx?IdEstudioAmenazaArea=" & idEstudioAmenazaArea & "&IdNivel=" & idNivel)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' This local hides the field and is read straight from the label. idEstudio and idArea
        ' still come from the fields restored in Page_Load.
        Dim idEmpresa As Integer = CInt(lblIdEmpresa.Text)
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorAreaNivel2.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdArea=" & idArea)
    End Sub

End Class
