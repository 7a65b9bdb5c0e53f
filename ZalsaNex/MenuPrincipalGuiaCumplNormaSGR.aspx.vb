Imports System.Web.UI.WebControls
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Clase que permite el control de las opciones de menu para guia de cumplimiento de normas SGR(Sistema de Gestión de 
''' la Responsabilidad).
''' </summary>
Public Class MenuPrincipalGuiaCumpNormaSGR
    Inherits BasePage

    ''' <summary>
    ''' These fields are not kept between requests. Page_Load must restore them from the hidden
    ''' labels before any click handler reads them. Load always runs before postback events, so
    ''' the handlers see the restored values.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim opcion As Integer
    Dim idPlanAuditoria As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The identifiers are taken from the request only on the first load. CInt throws if
        ' the value is not numeric.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                'Mostrar el nombre de la empresa.
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
            End If
        End If

        ' On a postback the query string is not read again. The label text, kept in view
        ' state, is the only carrier of the identifiers after the first request. If the label
        ' is empty, the field stays 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        ' The service is resolved on every call and not cached in the page.
        Dim CE As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = CE.CargarEmpresa(IdEmpresa)
        ' Reads the first row without a check, so an empty result for the company throws here.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Evento que lleva a la pagina de mantenimiento para la carga de informacion.
    ''' </summary>
    Protected Sub lnkMantenimiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkMantenimiento.Click
        Response.Redirect("../PlaneacionAuditoria/ManteniemientoParaCumplimientoNormas.aspx" & "?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 1)
    End Sub
    ''' <summary>
    ''' Evento que lleva a la pagina de generacion de guia de cumplimiento de normas SGR.
    ''' </summary>
    Protected Sub lnkSeleccionOficinas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSeleccionOficinas.Click
        Response.Redirect("GenerarGuiaCumpNormasSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
    End Sub

    ''' <summary>
    ''' Evento que lleva a la pagina de responder una guia de cumplimiento de normas SGR.
    ''' </summary>
    Protected Sub lnkResponderGuia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkResponderGuia.Click
        Response.Redirect("ListarGuiasCumplNormasParaResponder.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text)
    End Sub
    ''' <summary>
    ''' Evento que lleva a la pagina que permite la impresion de la guia que cumplimiento de normas SGR.
    ''' </summary>
    Protected Sub lnkImprimirGuia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkImprimirGuia.Click
        Response.Redirect("ImprimirGuiaCumplNormasDiligenciada.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria= " & idPlanAuditoria)
    End Sub

    ''' <summary>
    ''' Evento que lleva a la pagina de analisis de los controles que saltaron.
    ''' </summary>
    Protected Sub lnkAnalisisInc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAnalisisInc.Click
        Response.Redirect("VerAnalisisIncumplControles.aspx" & "?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 2)
    End Sub
    ''' <summary>
    ''' Evento boton que lleva a la pagina de "Pasos de auditoria".
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("../PlaneacionAuditoria/PasosAuditoriaSGR.aspx" & "?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & 1)
    End Sub
End Class
