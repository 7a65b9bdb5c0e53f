' Shows, for one study, two read-only grids comparing values before and after controls, one of
' them with color-coded risk cells, plus a dropdown that redirects to further reports. On the
' first request the study and company ids come from the query string, the grids are filled through
' a service locator, and the ids are written into labels. On every request, postbacks included,
' the ids are read back from those labels, because the page's fields start at zero each time. The
' profile check then runs so the report dropdown can stay usable for one profile, and the back and
' report buttons build their redirect URLs from the restored ids.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Seguridad
Imports System.Drawing
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Public Class VerReporteGeneralEvalAmenazasDDControles
    Inherits BasePage


#Region "Variables"
    ''' <summary>
    ''' Starts at zero on every request; Page_Load refills it from lblIdEmpresa, which keeps its
    ''' text across postbacks.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

#End Region

#Region "Metodos"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request, postbacks included.
        ucErroresLN.Visible = False
        If IsPostBack = False Then
            If (IsNothing(Request("IdEstudio")) = False) Then
                ' Must be set before the two fill methods run, since both query by this field.
                idEstudio = CInt(Request("IdEstudio"))
                LlenarDatosFrecuenciaRango()
                LlenarDatosRACyRDC()
                ' Also writes lblIdEmpresa and the name labels; the returned id is not stored in
                ' the field.
                ObtenerIdEmpresaPorIdEstudio(idEstudio)
            End If
            If (IsNothing(Request("IdEmpresa")) = False) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdEstudio.Text = CStr(idEstudio)
        End If
        'Obtengo el id Empresa y el id Estudio
        If lblIdEmpresa.Text <> "" Then
            ' Labels keep their text in view state, so this restores the ids on postbacks, where
            ' the fields begin at zero.
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        ' Runs on every request; the returned list is not used here.
        habilitarControles()
    End Sub

    ''' <summary>
    ''' habilita controles dependiendo del tipo de perfil
    ''' </summary>
    Function habilitarControles() As Object

        ' Expects a Sesion object in session under this key; if none is there, reading IdPerfil
        ' below throws.
        Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' Only this profile value adds the dropdown to the list; every other profile leaves the
        ' list unchanged.
        If (sesionActual.IdPerfil = 6) Then

            'Si es un consultor, habilito los control que de desbloquean en edicion
            ControlesExcluidosReadOnly.Add(drpReportes)

        End If
        Return ControlesExcluidosReadOnly

    End Function

    Private Sub LlenarDatosFrecuenciaRango()
        ' Resolves the service through the locator on each call; the query is keyed only by
        ' idEstudio, so Page_Load must set it first.
        Dim sistGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        Dim ds As DsEstudioAmenaza = sistGestionRiesgosEtapaCuatro.ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(idEstudio)

        ' With no DataMember set here, the grid binds the dataset's first table unless its markup
        ' names one.
        gvListaAmenazasUno.DataSource = ds
        gvListaAmenazasUno.DataBind()
        gvListaAmenazasUno.Visible = True

    End Sub


    Private Sub LlenarDatosRACyRDC()
        Dim sistGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), ISistemaGestionRiesgosEtapaCuatro)
        ' Same service, but the risk comparison; its rows carry the color words that
        ' gvListaAmenaza_RowDataBound reads.
        Dim ds As DsEstudioAmenaza = sistGestionRiesgosEtapaCuatro.ConsultarComparacionRiesgoAntesYDespuesControles(idEstudio)

        gvListaAmenaza.DataSource = ds
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Ids come from the fields Page_Load restored from the labels.
        Response.Redirect("EvaluarAmenazasDespuesDeControles.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        ' Header, footer and pager rows have no color labels, so only data rows are styled.
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim LblColor As Label
            ' Template label holding the color word for cell 14; if the template lacks it, reading
            ' Text throws.
            LblColor = CType(e.Row.FindControl("lblColor"), Label)
            Dim textoColor As String = LblColor.Text
            ' Any text other than these four words leaves cell 14 with its default colors.
            ' Example: "verde" gives a green background with white text, while the other three use
            ' black text.
            Select Case (textoColor)
                Case "rojo"
                    e.Row.Cells(14).BackColor = Color.Red
                    e.Row.Cells(14).ForeColor = Color.Black

                Case "amarillo"
                    e.Row.Cells(14).BackColor = Color.Yellow
                    e.Row.Cells(14).ForeColor = Color.Black

                Case "naranja"
                    e.Row.Cells(14).BackColor = Color.Orange
                    e.Row.Cells(14).ForeColor = Color.Black

                Case "verde"
                    e.Row.Cells(14).BackColor = Color.Green
                    e.Row.Cells(14).ForeColor = Color.White
            End Select

            Dim LblColorDC As Label
            ' Second color word, for cell 16, mapped to colors the same way as above.
            LblColorDC = CType(e.Row.FindControl("lblColorDC"), Label)
            Dim colorDC As String = LblColorDC.Text
            Select Case (colorDC)
                Case "rojo"
                    e.Row.Cells(16).BackColor = Color.Red
                    e.Row.Cells(16).ForeColor = Color.Black

                Case "amarillo"
                    e.Row.Cells(16).BackColor = Color.Yellow
                    e.Row.Cells(16).ForeColor = Color.Black

                Case "naranja"
                    e.Row.Cells(16).BackColor = Color.Orange
                    e.Row.Cells(16).ForeColor = Color.Black

                Case "verde"
                    e.Row.Cells(16).BackColor = Color.Green
                    e.Row.Cells(16).ForeColor = Color.White
            End Select

        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Local value read from the query string, shadowing the field restored from lblIdEmpresa;
        ' the study id still comes from the field.
        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Dim reporte As String = drpReportes.SelectedValue
        ' Values 2 to 6 each pick one report page; any other value, such as "1", redirects nowhere
        ' and the postback finishes normally.
        Select Case reporte
            Case "2"
                Response.Redirect("../Reportes/Etapa4/ReporteEvaluacionAmenazasPorAgente.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

            Case "3"
                Response.Redirect("../Reportes/Etapa4/ReporteResumenEvaluacionAmenazasPorAgenteYSegmento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

            Case "4"
                Response.Redirect("../Reportes/Etapa4/ReporteEvaluacionAmenazasPorSegmento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

            Case "5"
                Response.Redirect("../Reportes/Etapa4/ReporteGeneralEvaluacionDespuesDeControlesComparacion1.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

            Case "6"
                Response.Redirect("../Reportes/Etapa4/ReporteGeneralEvaluacionDespuesDeControlesComparacion2.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End Select

    End Sub

    ''' <summary>
    ''' Obtiene los datos de la empresa por el id Estudio
    ''' </summary>
    Private Function ObtenerIdEmpresaPorIdEstudio(ByVal idEstudio As Integer) As Integer
        ' Loads the study record through the stage-one service.
        Dim sistGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio
        ds = sistGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        ' Reads only the first row, so the study must exist; an empty table throws here.
        lblIdEmpresa.Text = CStr(ds.TblEstudio(0).idEmpresa)
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        ' Returns the id by parsing the label text just written.
        Return CInt(lblIdEmpresa.Text)
    End Function

#End Region

End Class
