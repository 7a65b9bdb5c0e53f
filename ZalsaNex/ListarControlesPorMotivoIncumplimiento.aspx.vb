' Shows the controls linked to a noncompliance reason for one audit finding, together with the
' threat and the company they belong to. On the first request, Page_Load copies the query-string
' ids into fields and into hidden-value labels. When a finding id is present, it then calls
' consultarControlesAsociadosCausaIncumpliemiento, which fetches the threat study, binds the
' controls grid and fills in the reason and company. The labels carry the ids across postbacks,
' and every load copies them back into the fields so that btnVolver_Click can rebuild the return
' URL.
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes.Constantes
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class ListarControlesPorMotivoIncumplimiento
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' The reason id is read before the finding id so it is already set when the query
            ' runs; if it is absent, the field stays 0 and 0 is passed to the query.
            If Not IsNothing(Request("IdMotivoIncumplimientoSgr")) Then
                idMotivoIncumplimientoSgr = CType(Request("IdMotivoIncumplimientoSgr"), Integer)
                lblIdMotivoIncumplimientoSgr.Text = Request("IdMotivoIncumplimientoSgr")
            End If
            If Not IsNothing(Request("IdEstudioAmenazaAuditoria")) Then
                idEstudioAmenazaAuditoria = CType(Request("IdEstudioAmenazaAuditoria"), Integer)
                lblIdEstudioAmenazaAuditoria.Text = Request("IdEstudioAmenazaAuditoria")
            End If
            If Not IsNothing(Request("idHallazgoCumplimientoControl")) Then
                idHallazgoCumplimientoControl = CType(Request("idHallazgoCumplimientoControl"), Integer)
                lblIdHallazgoCumplimientoControl.Text = Request("idHallazgoCumplimientoControl")
                consultarControlesAsociadosCausaIncumpliemiento(idHallazgoCumplimientoControl, idMotivoIncumplimientoSgr)
            End If
        End If

        ' Page fields start at zero on every request, so on postbacks they are restored from the
        ' labels, which keep their text in view state; a non-numeric label text makes CType throw.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If lblIdHallazgoCumplimientoControl.Text <> "" Then
            idHallazgoCumplimientoControl = CType(lblIdHallazgoCumplimientoControl.Text, Integer)
        End If
        If lblIdEstudioAmenazaAuditoria.Text <> "" Then
            idEstudioAmenazaAuditoria = CType(lblIdEstudioAmenazaAuditoria.Text, Integer)
        End If
        If lblIdMotivoIncumplimientoSgr.Text <> "" Then
            idMotivoIncumplimientoSgr = CType(lblIdMotivoIncumplimientoSgr.Text, Integer)
        End If

    End Sub

    Protected Sub consultarControlesAsociadosCausaIncumpliemiento(ByVal idHallazgoCumplimientoControl As Integer, ByVal idMotivoIncumplimientoSgr As Integer)
        Dim interfazServicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' Se consultan los datos del estudio de amenaza
        Dim dsEstudioAmenazaOficina As DsEstudioAmenazaOficina = interfazServicioAuditoria.ConsultarDatosAmenazaPorIdEstudioAmenazaAuditoria(lblIdEstudioAmenazaAuditoria.Text)
        ' The display relies on the threat study query returning at least one row, because only
        ' Item(0) is read; the text takes the form "label: id - description".
        lblDatos.Text = _
                        String.Format(CStr(GetGlobalResourceObject("Idioma", "lblAmenaza"))) _
                        + ": " + CStr(dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Item(0).idEstudioAmenaza) + " - " _
                                                    + dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Item(0).descripcionAmenaza
        lblDatos.Visible = True
        ' The study id stored here becomes the third argument of the controls query below, so this
        ' assignment must come first.
        lblIdEstudioAmenaza.Text = dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Item(0).idEstudioAmenaza

        Dim ds As DsGuiaAutoaseguramientoControl = interfazServicioAuditoria.ConsultarControlesAsociadosCausaIncumpliemiento(idHallazgoCumplimientoControl, idMotivoIncumplimientoSgr, lblIdEstudioAmenaza.Text)
        gvControles.DataSource = ds
        gvControles.DataBind()
        gvControles.Visible = True
        ' With no matching controls the grid binds empty, and the reason text, company id and
        ' company name are left unset.
        If ds.TblGuiaAutoaseguramientoControl.Count > 0 Then
            lblDatosMotivo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMotivo"))) + ": " + ds.TblGuiaAutoaseguramientoControl.Item(0).comentario
            lblDatosMotivo.Visible = True

            ' The first row's idEstudio is used as the company id, and it is passed on to look up
            ' the company name.
            lblIdEmpresa.Text = ds.TblGuiaAutoaseguramientoControl.Item(0).idEstudio
            CargarNombreEmpresa(lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim interfazServicioConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = interfazServicioConfiguracionEmpresa.CargarEmpresa(idEmpresaConsulta)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The company id comes from the label, which stays empty if the query found no controls.
        Response.Redirect("AnalisisHallazgoCumplControl.aspx?IdEmpresa=" + lblIdEmpresa.Text + "&IdHallazgoCumplimientoControl=" + CType(idHallazgoCumplimientoControl, String) + "&IdEstudioAmenazaAuditoria=" + CType(idEstudioAmenazaAuditoria, String))
    End Sub

    ''' <summary>
    ''' These fields are not kept between requests; Page_Load rebuilds them from the labels on each
    ''' load.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idEstudioAmenazaAuditoria As Integer
    Dim idMotivoIncumplimientoSgr As Integer
    Dim idHallazgoCumplimientoControl As Integer
End Class
