' On first load, the page reads a company id, audit plan id and option from the query string,
' shows the company name, and enables or disables the two audit links from the activity rows the
' planning service returns. The three values are copied into labels, and every request reads them
' back from the labels into fields. The link handlers then use the option value to choose which
' page to redirect to, carrying the company and plan ids along.
#Region "Imports"
Imports Com.Alvozo.Controles
Imports Com.Alvozo.Reportes
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
#End Region
Partial Public Class EjecucionAuditoriaSGR
    Inherits BasePage

    #Region "Atributos"
    ''' <summary>
    ''' These fields start at zero on every request because each request builds a new page object;
    ''' Page_Load fills them from the labels before any click handler runs.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim opcion As Integer
    Dim idPlanAuditoria As Integer

    #End Region


#Region "Métodos"
    #Region "Eventos por ciclo de vida de la página"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The query string is read only on the first request; CInt throws if a present value is
        ' not numeric, and a missing key leaves its label empty.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))

                Me.CargarNombreEmpresa(idEmpresa)

                'capturando la empresa
                Me.lblIdEmpresa.Text = CStr(idEmpresa)

            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                Me.lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
                Me.ConsultarElementosParaAuditar(idPlanAuditoria)
            End If

            If Not IsNothing(Request("Opcion")) Then
                opcion = CInt(Request("Opcion"))
                Me.lblOpcion.Text = CStr(opcion)

            End If

        End If


        ' This runs on postbacks too, so the click handlers see the stored values; an empty label
        ' leaves its field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

        If lblOpcion.Text <> "" Then
            opcion = CInt(lblOpcion.Text)
        End If
    End Sub
    #End Region

    ''' <summary>
    ''' Only the first row of tblEmpresa is read, so an empty result table would throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim datosEmpresa As DsEmpresa

        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        datosEmpresa = servicio.CargarEmpresa(codigoEmpresa)

        Me.lblNombreEmpresa.Text = datosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub


#Region "Ejecución auditoria"

    ''' <summary>
    ''' Only rows with activity id 1 or 2 change a link, and other ids are ignored; a link with no
    ''' matching row keeps whatever Enabled state it already had.
    ''' </summary>
    Protected Sub ConsultarElementosParaAuditar(ByVal idPlanAuditoria As Integer)

        Dim servicio As IPlaneacionAuditoria

        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria), IPlaneacionAuditoria)

        Dim ds As DsActividadAuditoria
        ds = servicio.ConsultarActividadesSeleccionadasParaAuditoria(1)
        For Each row As DsActividadAuditoria.TblActividadAuditoriaRow In ds.TblActividadAuditoria
            If row.idActividadAuditoria = 1 Then    'CUMPLIMIENTO DE CONTROLES
                If row.seleccion Then
                    Me.lnkCumplimientoControles.Enabled = True
                Else
                    Me.lnkCumplimientoControles.Enabled = False
                End If
            ElseIf row.idActividadAuditoria = 2 Then    'CUMPLIMIENTO DE NORMAS
                If row.seleccion Then
                    Me.lnkCumplimientoNormas.Enabled = True
                Else
                    Me.lnkCumplimientoNormas.Enabled = False
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Opcion 1 opens the verification menu, 2 opens the results page, and any other value,
    ''' including 0 when no Opcion was given, falls through to the treatment plan steps page. For
    ''' example, Opcion=3 redirects to PasosPlanTratamientoSGR.aspx.
    ''' </summary>
    Protected Sub lnkCumplimientoControles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkCumplimientoControles.Click
        If opcion = 1 Then

            Response.Redirect("MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text & "&Opcion=" & 1)
        ElseIf opcion = 2 Then

            Response.Redirect("VerResultadosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)

        Else
            Response.Redirect("PasosPlanTratamientoSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)

        End If
    End Sub

    ''' <summary>
    ''' This uses the same three-way choice on opcion as the controls link, but sends the user to
    ''' the norm pages.
    ''' </summary>
    Protected Sub lnkCumplimientoNormas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkCumplimientoNormas.Click
        If opcion = 1 Then
            Response.Redirect("MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)
        ElseIf opcion = 2 Then
            Response.Redirect("VerResultadosAuditoriaNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)
        Else
            Response.Redirect("PasosPlanMejoramientoCapitulo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text)
        End If

    End Sub

    ''' <summary>
    ''' The return link always sends Opcion=1, whatever option this page was opened with.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("../PlaneacionAuditoria/PasosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & Me.lblIdPlanAuditoria.Text & "&Opcion=" & 1)

    End Sub

#End Region
    #End Region
End Class
