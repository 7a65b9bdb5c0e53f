' Shows the inherent-risk profile of one study scenario, broken down by risk level. On first load
' it reads IdEstudio and IdEscenario from the request, looks up the study's company, and fills the
' scenario summary, the per-level counts and the four level captions. It also passes the ids to
' the embedded report. The ids are kept in labels, which keep their text across postbacks, and
' Page_Load copies them back into the fields on every request so the button and link handlers can
' build their redirect URLs.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Partial Public Class PerfilRIEscenarioNivelDos
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request, because each request gets a new page instance;
    ''' only the label copies in Page_Load give them values on a postback.
    ''' </summary>
    Dim idEmpresa, idEstudio, idEscenario, idNivel, idEstudioAmenazaEscenario As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            ' Without IdEstudio, idEstudio stays 0, and the later queries in this block run with
            ' 0.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                idEmpresa = ConsultarEmpresa(idEstudio)
                lblIdEmpresa.Text = idEmpresa
            End If


            ' This must come after the study lookup, because LlenarNivelRiesgoInherente reads
            ' lblIdEmpresa.Text, which ConsultarEmpresa fills.
            If Not IsNothing(Request("IdEscenario")) Then
                idEscenario = CInt(Request("IdEscenario"))
                LlenarDatosEscenario(idEstudio, idEscenario)
                LlenarNivelRiesgoInherente(idEstudio, idEscenario)
            End If

            ' The raw query values are stored here so that later postbacks can parse them back
            ' into the fields.
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdEscenario.Text = Request("IdEscenario")

            'NIVELES DE RIESGO

            Dim dataRI As DsRiesgoInherente

            Dim daoRiesgoInherente As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
            ' At least four rows are required, or Rows(n) throws. The rows are not mapped in
            ' order: row 1 goes to lblNivel4, row 2 to lblNivel2, and row 3 to lblNivel3.
            dataRI = daoRiesgoInherente.ConsultarRiesgoInherente(idEmpresa)

            lblNivel1.Text = dataRI.TblRiesgoInherente.Rows(0).Item("descripcion")
            lblNivel4.Text = dataRI.TblRiesgoInherente.Rows(1).Item("descripcion")
            lblNivel2.Text = dataRI.TblRiesgoInherente.Rows(2).Item("descripcion")
            lblNivel3.Text = dataRI.TblRiesgoInherente.Rows(3).Item("descripcion")

        End If

        ' This runs on postbacks as well as the first load. An empty label leaves the field at 0,
        ' except idEmpresa, which falls back to a database lookup.
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        Else
            ' Besides returning the id, ConsultarEmpresa also rewrites the company and study
            ' labels.
            idEmpresa = ConsultarEmpresa(idEstudio)
        End If

        If lblIdEscenario.Text <> "" Then
            idEscenario = CInt(lblIdEscenario.Text)
        End If

    End Sub




    ''' <summary>
    ''' Loads the study and uses only its first row to fill the three labels. It returns that row's
    ''' company id.
    ''' </summary>
    Public Function ConsultarEmpresa(ByVal idEstudio As Integer)

        Dim dataEstudio As DsEstudio

        Dim daoEstudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dataEstudio = daoEstudio.CargarEstudio(idEstudio)

        lblIdEmpresa.Text = dataEstudio.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = dataEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dataEstudio.TblEstudio(0).nombreEstudio

        Return dataEstudio.TblEstudio(0).idEmpresa

    End Function

    ''' <summary>
    ''' Fills the scenario summary labels from the first row returned for this study and scenario.
    ''' </summary>
    Private Sub LlenarDatosEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer)
        Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario

        Dim daoEA As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        dsEstudioAmenazaEscenario = daoEA.ConsultarDatosEscenario(idEstudio, idEscenario)

        lblAmenazas.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).TotalAmenazas
        lblEscenario.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).descripcionEscenario
        lblRiesgoInherente.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).RiesgoInherente
        lblSignificadoRiesgo.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(0).significadoRiesgo

    End Sub

    ''' <summary>
    ''' Each returned row carries an idNivel from 1 to 4. The matching case sets that level's count
    ''' label, makes its link visible and stores the level id for the link handler. Rows with any
    ''' other idNivel are ignored. lblIdEstudioAmenazaEscenario is overwritten by every matched row,
    ''' so all four links use the last matched row's value. For example, rows with idNivel 2 and
    ''' then 4 show lnkNivelAlto and lnkNivelAlta, and both redirect with the id from the idNivel 4
    ''' row.
    ''' </summary>
    Private Sub LlenarNivelRiesgoInherente(ByVal idEstudio As Integer, ByVal idEscenario As Integer)
        Dim dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
        Dim i As Integer

        Dim daoEA As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        dsEstudioAmenazaEscenario = daoEA.ConsultarNivelRiesgoInherentePorEscenario(idEstudio, idEscenario)

        i = 0


        For Each k As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow In dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario.Rows
            ' i advances in step with k, so indexing by i reads the same row as k.
            Select Case dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idNivel
                Case 1
                    lblMuyAlto.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).nivelRiesgo
                    lblIdEstudioAmenazaEscenario.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idEstudioAmenazaEscenario
                    lnkNivelMuyAlto.Visible = True
                    lblIdNivelRojo.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idNivel
                Case 2
                    lblAlto.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).nivelRiesgo
                    lblIdEstudioAmenazaEscenario.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idEstudioAmenazaEscenario
                    lnkNivelAlto.Visible = True
                    lblIdNivelAmarillo.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idNivel
                Case 3
                    lblAceptable.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).nivelRiesgo
                    lblIdEstudioAmenazaEscenario.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idEstudioAmenazaEscenario
                    lnkNivelAceptable.Visible = True
                    lblIdNivelVerde.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idNivel
                Case 4
                    lblAlta.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).nivelRiesgo
                    lblIdEstudioAmenazaEscenario.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idEstudioAmenazaEscenario
                    lnkNivelAlta.Visible = True
                    lblIdNivelNaranja.Text = dsEstudioAmenazaEscenario.TblEstudioAmenazaEscenario(i).idNivel
            End Select
            i = i + 1

        Next

        ' Sets the embedded report's parameters. IdEmpresa is taken from the label text, so
        ' ConsultarEmpresa must already have filled that label.
        Dim reporte As Com.Alvozo.Reportes.ReporteGraficaPerfileriesgoInherentePorEscenarioNivel2 = rvReporteGraficaPerfileriesgoInherentePorEscenarioNivel2.Report
        reporte.IdEstudio = idEstudio
        reporte.IdEscenario = idEscenario
        reporte.IdEmpresa = lblIdEmpresa.Text


    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        ' Uses the fields that Page_Load restored from the labels during this postback.
        Response.Redirect("PerfilRIEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub


    Protected Sub lnkNivelMuyAlto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkNivelMuyAlto.Click

        ' The link is only visible when a row for its level was found, so this label was filled on
        ' the first load and kept across the postback.
        idNivel = CInt(lblIdNivelRojo.Text)
        idEstudioAmenazaEscenario = CInt(lblIdEstudioAmenazaEscenario.Text)
        Response.Redirect("PerfilRIEscenarioNivelTres.aspx?IdEstudioAmenazaEscenario=" & idEstudioAmenazaEscenario & "&IdNivel=" & idNivel)

    End Sub


    Protected Sub lnkNivelAlto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkNivelAlto.Click


        ' Same pattern as lnkNivelMuyAlto_Click, reading the level id stored for idNivel 2.
        idNivel = CInt(lblIdNivelAmarillo.Text)
        idEstudioAmenazaEscenario = CInt(lblIdEstudioAmenazaEscenario.Text)
        Response.Redirect("PerfilRIEscenarioNivelTres.aspx?IdEstudioAmenazaEscenario=" & idEstudioAmenazaEscenario & "&IdNivel=" & idNivel)


    End Sub

    Protected Sub lnkNivelAceptable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkNivelAceptable.Click

        ' Same pattern, reading the level id stored for idNivel 3.
        idNivel = CInt(lblIdNivelVerde.Text)
        idEstudioAmenazaEscenario = CInt(lblIdEstudioAmenazaEscenario.Text)
        Response.Redirect("PerfilRIEscenarioNivelTres.aspx?IdEstudioAmenazaEscenario=" & idEstudioAmenazaEscenario & "&IdNivel=" & idNivel)

    End Sub

    Protected Sub lnkNivelAlta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkNivelAlta.Click

        ' Same pattern, reading the level id stored for idNivel 4.
        idNivel = CInt(lblIdNivelNaranja.Text)
        idEstudioAmenazaEscenario = CInt(lblIdEstudioAmenazaEscenario.Text)
        Response.Redirect("PerfilRIEscenarioNivelTres.aspx?IdEstudioAmenazaEscenario=" & idEstudioAmenazaEscenario & "&IdNivel=" & idNivel)

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' This local hides the field of the same name and re-reads the company id from the label.
        ' An empty label would fail this Integer conversion.
        Dim idEmpresa As Integer = lblIdEmpresa.Text
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorEscenarioNivel2.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEscenario=" & idEscenario)
    End Sub
End Class
