Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes

''' <summary>
''' Code-behind for the stage-four consolidated reports page. On the first request it reads the
''' company and study ids from the query string and stores them in labels so that later postbacks
''' can restore them. It may also record the step's progress for the study. The user then picks a
''' report family from drpReportes and a report from that family's list, and is redirected to a
''' report page with both ids.
''' </summary>
Public Class ConsolidadoReportesEtapa4
    Inherits BasePage

    ''' <summary>
    ''' Page fields start empty on every request, so Page_Load refills idEmpresa and idEstudio from
    ''' the labels before any click handler uses them in a redirect URL.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    ''' <summary>
    ''' Set to True only by obtenerNombreEmpresaAndEstudio, when the loaded study is not finished,
    ''' and read by actualizarEstadoDelPaso.
    ''' </summary>
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            ' Instanciar Empresa [1]
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query value is converted implicitly to Integer, so a non-numeric IdEmpresa
                ' raises a conversion error instead of falling back to 0.
                idEmpresa = Request("IdEmpresa")
            End If

            ' Instanciar Estudio [2]
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' This must run before actualizarEstadoDelPaso, because that call only acts when
                ' this one has set actualizarEstado.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                actualizarEstadoDelPaso(idEstudio)
            End If


            ' Instanciar Opcion [3]
            If Not IsNothing(Request("Opcion")) Then
                ' The encoded text is used only for its emptiness, which btnVolver_Click checks to
                ' pick the return page.
                lblOpcion.Text = Server.HtmlEncode(Request("Opcion"))
            End If

            ' Missing parameters leave the fields at 0, so a request without IdEmpresa stores "0"
            ' here, and "0" is what later redirects pass on.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio

        End If

        ' Instanciar Empresa [1]
        If lblIdEmpresa.Text <> "" Then
            ' On a postback the field is empty again, so the id is taken from the label's value
            ' kept across the postback. On the first request this reads back the value just
            ' written.
            idEmpresa = lblIdEmpresa.Text
        End If

        ' Instanciar Estudio [2]
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

        'Metodo para bloquear controles para el perfil Auditor
        habilitarControles()

    End Sub


    ''' <summary>
    ''' Método para bloquear controles para el perfil Auditor.
    ''' </summary>
    Public Function habilitarControles()

        ' The session object is expected to exist; its IdPerfil is compared with 6 here and in
        ' actualizarEstadoDelPaso.
        Dim SesionVisita As Sesion = Session(WebCambios.DATOS_SESION)

        ' Only profile id 6 adds the report selectors and buttons to the BasePage collection
        ' ControlesExcluidosReadOnly. Any other profile leaves the collection unchanged.
        If SesionVisita.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpReportes)
            ControlesExcluidosReadOnly.Add(btnReporteArea)
            ControlesExcluidosReadOnly.Add(btnReporteCategoria)
            ControlesExcluidosReadOnly.Add(btnReporteEscenario)
            ControlesExcluidosReadOnly.Add(btnReporteEstudio)
            ControlesExcluidosReadOnly.Add(btnVer)
            ControlesExcluidosReadOnly.Add(rblAreas)
            ControlesExcluidosReadOnly.Add(rblCategorias)
            ControlesExcluidosReadOnly.Add(rblEscenarios)
            ControlesExcluidosReadOnly.Add(rblEstudio)

        End If
        ' The collection is returned, but Page_Load ignores the return value.
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Método que trae el nombre de la empresa asociado al estudio.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim sistema As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Only the first row of TblEstudio is read, for both names and the terminado flag.
        Dim ds As DsEstudio = sistema.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

        ' The empty Then branch means a finished study leaves actualizarEstado False, so its step
        ' state is not updated again.
        If ds.TblEstudio(0).terminado Then
        Else
            actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Método que actualiza estuados de los pasos.
    ''' </summary>
    Protected Sub actualizarEstadoDelPaso(ByVal idEstudio As Integer)

        Dim sistema As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim SesionVisita As Sesion = Session(WebCambios.DATOS_SESION)

        ' Both conditions must hold. For example, profile 6 with an unfinished study makes no
        ' update, and any other profile with an unfinished study calls the service once on the
        ' first load.
        If SesionVisita.IdPerfil <> 6 And actualizarEstado Then

            sistema.ActualizarEstadoConsolidadoReportes(idEstudio)

        End If

    End Sub
 
    ''' <summary>
    ''' Evento clic que controla las opciones de reporte a visualizar.
    ''' </summary>
    Protected Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click

        ' The selected value decides which single list and button pair is shown: "2" categories,
        ' "3" areas, "4" scenarios, "5" study. Any other value leaves the current visibility as it
        ' was.
        Dim valor As String = drpReportes.SelectedValue

        If valor = "2" Then

            rblCategorias.Visible = True
            rblAreas.Visible = False
            rblEscenarios.Visible = False
            rblEstudio.Visible = False

            btnReporteArea.Visible = False
            btnReporteCategoria.Visible = True
            btnReporteEscenario.Visible = False
            btnReporteEstudio.Visible = False


        ElseIf valor = "3" Then

            rblCategorias.Visible = False
            rblAreas.Visible = True
            rblEscenarios.Visible = False
            rblEstudio.Visible = False

            btnReporteArea.Visible = True
            btnReporteCategoria.Visible = False
            btnReporteEscenario.Visible = False
            btnReporteEstudio.Visible = False

        ElseIf valor = "4" Then

            rblCategorias.Visible = False
            rblAreas.Visible = False
            rblEscenarios.Visible = True
            rblEstudio.Visible = False

            btnReporteArea.Visible = False
            btnReporteCategoria.Visible = False
            btnReporteEscenario.Visible = True
            btnReporteEstudio.Visible = False

        ElseIf valor = "5" Then

            rblCategorias.Visible = False
            rblAreas.Visible = False
            rblEscenarios.Visible = False
            rblEstudio.Visible = True

            btnReporteArea.Visible = False
            btnReporteCategoria.Visible = False
            btnReporteEscenario.Visible = False
            btnReporteEstudio.Visible = True

        End If

    End Sub

    Protected Sub btnReporteEscenario_Click(sender As Object, e As EventArgs) Handles btnReporteEscenario.Click

        ' Values "2" through "9" each map to one scenario report page. An empty or unmatched value
        ' redirects nowhere, and the page simply renders again.
        Dim valor As String = rblEscenarios.SelectedValue

        If valor = "2" Then

            ' Each redirect carries the ids restored from the labels in Page_Load.
            ' Response.Redirect with a single argument ends the current response, so no code after
            ' it runs.
            Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistentePorEscenarioAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "3" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRAreasAgrupadasPorEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "4" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "5" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRCategoriasAgrupadosPorEscenarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "6" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "7" Then

            Response.Redirect("../Reportes/Etapa4/ReporteListaControlesEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "8" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorClaseDeControlEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "9" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorTipoControlEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End If

    End Sub

    ''' <summary>
    ''' Evento clic que abre el reporte de Categoría de Riesgo DEL PASO CRG3
    ''' </summary>
    Protected Sub btnReporteCategoria_Click(sender As Object, e As EventArgs) Handles btnReporteCategoria.Click

        ' The category list uses the same value range, "2" to "9", as the scenario list, but each
        ' value points to the category-grouped version of the report.
        Dim valor As String = rblCategorias.SelectedValue

        If valor = "2" Then

            Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistenteCatetoriaRiesgoAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "3" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRAreasAgrupadasPorCategorias.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "4" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "5" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRREscenariosAgrupadosPorCategorias.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "6" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "7" Then

            Response.Redirect("../Reportes/Etapa4/ReporteListaControlesPorCategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "8" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorClaseDeControlRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "9" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorTipoControlRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End If

    End Sub

    ''' <summary>
    ''' Evento clic que abre el reporte de Área Organizacional DEL PASO CRG3
    ''' </summary>
    Protected Sub btnReporteArea_Click(sender As Object, e As EventArgs) Handles btnReporteArea.Click

        ' Area reports follow the same "2" to "9" mapping. An unselected list gives an empty value
        ' and no redirect.
        Dim valor As String = rblAreas.SelectedValue

        If valor = "2" Then

            Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistentePorAreaOrganizacionalYAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "3" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRCategoriasAgrupadosPorAreas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "4" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "5" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRREscenariosAgrupadosPorAreas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "6" Then

            Response.Redirect("../Reportes/Etapa4/ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "7" Then

            Response.Redirect("../Reportes/Etapa4/ReporteListaControlesPorAreaOrganizacional.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "8" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorClaseDeControlArea.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "9" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasPorTipoControlArea.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End If

    End Sub

    ''' <summary>
    ''' Evento clic que abre el reporte del Estudio DEL PASO CRG3
    ''' </summary>
    Protected Sub btnReporteEstudio_Click(sender As Object, e As EventArgs) Handles btnReporteEstudio.Click

        ' The study list has only three reports, "2" to "4". Any other value does nothing.
        Dim valor As String = rblEstudio.SelectedValue

        If valor = "2" Then

            Response.Redirect("../Reportes/Etapa4/ReporteListaControlesEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "3" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasControlesPorClaseEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        ElseIf valor = "4" Then

            Response.Redirect("../Reportes/Etapa4/ReporteEstadisticasControlesPorTipoEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End If

    End Sub

    ''' <summary>
    ''' Evento clic para regresar a la pagina de los reportes
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        'Regresa a la pagina principal del paso
        If lblOpcion.Text <> "" Then

            ' lblOpcion holds text only if an Opcion parameter came with the first request. That
            ' case returns to ReportesManualEtapaCuatro, and otherwise the user goes back to
            ' SeleccionControlesNecesarios.
            Response.Redirect("ReportesManualEtapaCuatro.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        Else

            Response.Redirect("SeleccionControlesNecesarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

        End If

    End Sub

    ''' <summary>
    ''' Changing the report family hides all four lists but leaves the report buttons as btnVer last
    ''' set them, so btnVer must be clicked again to show the matching list.
    ''' </summary>
    Protected Sub drpReportes_TextChanged(sender As Object, e As EventArgs) Handles drpReportes.TextChanged

        rblAreas.Visible = False
        rblCategorias.Visible = False
        rblEscenarios.Visible = False
        rblEstudio.Visible = False

    End Sub
End Class
