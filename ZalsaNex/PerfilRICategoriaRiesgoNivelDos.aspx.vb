' Shows, for one study and one risk category, the threat count, the inherent risk, the level
' descriptions and the per-level risk values, and lets the user open a level's detail page or a
' report. On the first request it reads IdEstudio and IdCategoriaRiesgo from the request, loads
' study, category and level data through LocalizadorServicios, and writes the results and ids into
' labels. On every request, postbacks included, Page_Load copies those ids from the label text
' back into the fields, and the click handlers build their redirect query strings from the fields
' or labels. ConsultarEmpresa must run before any code reads lblIdEmpresa, because it is what
' writes that label.
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Web
Imports Com.Alvozo.Web.Controles

Public Class PerfilRICategoriaRiesgoNivelDos
    Inherits BasePage


    ''' <summary>
    ''' These fields are not kept between requests; Page_Load refills them from label text each
    ''' time, and the click handlers fill idNivel and idRiesgoAmenazaEstudio just before
    ''' redirecting.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idCategoriaRiesgo As Integer
    Private idNivel As Integer
    Private idRiesgoAmenazaEstudio As Integer


    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Not IsPostBack Then

            If IsNothing(Request("IdEstudio")) = False Then
                idEstudio = CInt(Request("IdEstudio"))
                idEmpresa = CInt(Me.ConsultarEmpresa(idEstudio))
                lblIdEmpresa.Text = idEmpresa
            End If


            If IsNothing(Request("IdCategoriaRiesgo")) = False Then
                idCategoriaRiesgo = CInt(Request("IdCategoriaRiesgo"))
                ' If IdEstudio was absent, idEstudio is still 0 here and both lookups run with
                ' study 0.
                LlenarDatosCategoria(idEstudio, idCategoriaRiesgo)
                LlenarNivelRiesgoInherente(idEstudio, idCategoriaRiesgo)
            End If


            ' The raw request strings are kept in labels so that postbacks can restore the ids at
            ' the end of Page_Load.
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdCategoriaRiesgo.Text = Request("IdCategoriaRiesgo")

            Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

            Dim ds As DsRiesgoInherente

            ds = servicio.ConsultarRiesgoInherente(idEmpresa)

            ' Rows are mapped by position, not in order: row 0 goes to lblNivel1, row 1 to
            ' lblNivel4, row 2 to lblNivel2 and row 3 to lblNivel3. Fewer than four rows makes the
            ' indexing throw.
            lblNivel1.Text = ds.TblRiesgoInherente.Rows(0).Item("descripcion")

            lblNivel4.Text = ds.TblRiesgoInherente.Rows(1).Item("descripcion")

            lblNivel2.Text = ds.TblRiesgoInherente.Rows(2).Item("descripcion")

            lblNivel3.Text = ds.TblRiesgoInherente.Rows(3).Item("descripcion")

        End If


        ' This runs on every request, so by the time a click handler runs the fields again hold
        ' the ids from the labels.
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        Else
            ' With no company id in the label, the study service is called again to find it.
            idEmpresa = CInt(Me.ConsultarEmpresa(idEstudio))

        End If


        If lblIdCategoriaRiesgo.Text <> "" Then
            idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
        End If


    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object and callers convert it with CInt. Only
    ''' the first study row is read.
    ''' </summary>
    Public Function ConsultarEmpresa(idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno
        Dim ds As DsEstudio
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ds = servicio.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = ds.TblEstudio.Item(0).idEmpresa
        lblNombreEmpresa.Text = ds.TblEstudio.Item(0).nombreEmpresa
        lblNombreEstudio.Text = ds.TblEstudio.Item(0).nombreEstudio
        Return (ds.TblEstudio.Item(0).idEmpresa)
    End Function

    ''' <summary>
    ''' Reads only the first row of the result, so an empty result throws instead of leaving the
    ''' labels blank.
    ''' </summary>
    Private Sub LlenarDatosCategoria(idEstudio As Integer, idCategoriaRiesgo As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As DsRiesgoAmenazaEstudio

        ds = servicio.ConsultarDatosCategoriaRiesgo(idEstudio, idCategoriaRiesgo)

        lblAmenazas.Text = ds.TblRiesgoAmenazaEstudio(0).TotalAmenazas
        lblCategoria.Text = ds.TblRiesgoAmenazaEstudio(0).descripcionCategoria
        lblRiesgoInherente.Text = ds.TblRiesgoAmenazaEstudio(0).RInherente
        lblSignificadoRiesgo.Text = ds.TblRiesgoAmenazaEstudio(0).significadoRiesgo
    End Sub

    Private Sub LlenarNivelRiesgoInherente(idEstudio As Integer, idCategoriaRiesgo As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim ds As DsRiesgoAmenazaEstudio

        ds = servicio.ConsultarNivelRiesgoInherentePorCategoriaRiesgo(idEstudio, idCategoriaRiesgo)

        Dim i As Integer
        i = 0


        ' The counter i always points at the same row as the loop variable and is used for
        ' indexing. Rows whose idNivel is 1 to 4 fill that level's label, its level-id label and
        ' show its link; other values are skipped. lblIdRiesgoAmenazaEstudio is overwritten by
        ' each matched row, so it ends up holding the id of the last matched row. For example,
        ' rows at levels 2 then 4 leave the level 4 row's id, and all four links later send that
        ' one value.
        For Each row As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio.Rows
            Select Case ds.TblRiesgoAmenazaEstudio(i).idNivel

                Case 1
                    lblMuyAlto.Text = ds.TblRiesgoAmenazaEstudio(i).nivelRiesgo
                    lblIdRiesgoAmenazaEstudio.Text = ds.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio
                    lnkNivelMuyAlto.Visible = True
                    lblIdNivelRojo.Text = ds.TblRiesgoAmenazaEstudio(i).idNivel

                Case 2
                    lblAlto.Text = ds.TblRiesgoAmenazaEstudio(i).nivelRiesgo
                    lblIdRiesgoAmenazaEstudio.Text = ds.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio
                    lnkNivelAlto.Visible = True
                    lblIdNivelAmarillo.Text = ds.TblRiesgoAmenazaEstudio(i).idNivel

                Case 3
                    lblAceptable.Text = ds.TblRiesgoAmenazaEstudio(i).nivelRiesgo
                    lblIdRiesgoAmenazaEstudio.Text = ds.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio
                    lnkNivelAceptable.Visible = True
                    lblIdNivelVerde.Text = ds.TblRiesgoAmenazaEstudio(i).idNivel

                Case 4
                    lblAlta.Text = ds.TblRiesgoAmenazaEstudio(i).nivelRiesgo
                    lblIdRiesgoAmenazaEstudio.Text = ds.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio
                    lnkNivelAlta.Visible = True
                    lblIdNivelNaranja.Text = ds.TblRiesgoAmenazaEstudio(i).idNivel
            End Select

            i = i + 1
        Next

        ' Report parameters are set after the loop. CInt on lblIdEmpresa needs ConsultarEmpresa to
        ' have filled that label first.
        Dim rptReporte As ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel2 = rvReporteGraficaPerfileriesgoInherentePorCategoriaRiesgoNivel2.Report
        rptReporte.IdEmpresa = CInt(lblIdEmpresa.Text)
        rptReporte.IdEstudio = idEstudio
        rptReporte.IdCategoriaRiesgo = idCategoriaRiesgo

    End Sub

    ''' <summary>
    ''' idEmpresa and idEstudio come from the values Page_Load restored from the labels.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("PerfilRICategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Every level link reads its own level-id label but the shared lblIdRiesgoAmenazaEstudio.
    ''' </summary>
    Protected Sub lnkNivelMuyAlto_Click(sender As Object, e As EventArgs) Handles lnkNivelMuyAlto.Click
        idNivel = CInt(lblIdNivelRojo.Text)
        idRiesgoAmenazaEstudio = CInt(lblIdRiesgoAmenazaEstudio.Text)
        Response.Redirect("PerfilRICategoriaRiesgoNivelTres.aspx?IdRiesgoAmenazaEstudio=" & idRiesgoAmenazaEstudio & "&IdNivel=" & idNivel)

    End Sub

    Protected Sub lnkNivelAlto_Click(sender As Object, e As EventArgs) Handles lnkNivelAlto.Click
        idNivel = CInt(lblIdNivelAmarillo.Text)
        idRiesgoAmenazaEstudio = CInt(lblIdRiesgoAmenazaEstudio.Text)
        Response.Redirect("PerfilRICategoriaRiesgoNivelTres.aspx?IdRiesgoAmenazaEstudio=" & idRiesgoAmenazaEstudio & "&IdNivel=" & idNivel)

    End Sub

    Protected Sub lnkNivelAceptable_Click(sender As Object, e As EventArgs) Handles lnkNivelAceptable.Click
        idNivel = CInt(lblIdNivelVerde.Text)
        idRiesgoAmenazaEstudio = CInt(lblIdRiesgoAmenazaEstudio.Text)
        Response.Redirect("PerfilRICategoriaRiesgoNivelTres.aspx?IdRiesgoAmenazaEstudio=" & idRiesgoAmenazaEstudio & "&IdNivel=" & idNivel)
    End Sub

    Protected Sub lnkNivelAlta_Click(sender As Object, e As EventArgs) Handles lnkNivelAlta.Click
        idNivel = CInt(lblIdNivelNaranja.Text)
        idRiesgoAmenazaEstudio = CInt(lblIdRiesgoAmenazaEstudio.Text)
        Response.Redirect("PerfilRICategoriaRiesgoNivelTres.aspx?IdRiesgoAmenazaEstudio=" & idRiesgoAmenazaEstudio & "&IdNivel=" & idNivel)
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' This local variable hides the field and takes the company id straight from the label.
        Dim idEmpresa As Integer = CInt(lblIdEmpresa.Text)
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorCategoriaRiesgoNivel2.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdCategoriaRiesgo=" & idCategoriaRiesgo)
    End Sub
End Class
