Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes

Public Class ListarFrecuenciaAmenaza
    Inherits BasePage
    Private idEmpresa As Integer
    Private idMetodo As Integer
    ''' <summary>
    ''' Page_Load runs before the grid and button handlers, so they can rely on the fields it
    ''' restores. On the first request, the query-string company id and the method id returned by
    ''' CargarNombreEmpresa are written into the hidden labels. On later postbacks the fields start
    ''' empty and are refilled from those labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.btnVolver.Visible = True
        If Not IsPostBack Then
            If IsNothing(Request("IdEmpresa")) = False Then
                Me.lblIdEmpresa.Text = Request("IdEmpresa")
                idEmpresa = lblIdEmpresa.Text
                Me.lblIdMetodo.Text = CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))
                idMetodo = lblIdMetodo.Text
                CargarNombreMetodo(idMetodo)
            End If

            ' The grid is bound only on the first load. On later requests it is rebuilt from view
            ' state, or rebound by the paging handler.
            LlenarDatosFrecuencia(idEmpresa)
        End If

        If lblIdMetodo.Text <> "" Then
            idMetodo = lblIdMetodo.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

    End Sub
    Private Sub Permisos()
        Dim Sesion As Sesion = Session(WebCambios.DATOS_SESION)
        Select Case Sesion.IdPerfil
            Case Perfiles.AdministradorColegio


            Case Perfiles.CoordinadorColegio

            Case Perfiles.GestorEmpresa


            Case Perfiles.RevisorEmpresa

            Case Perfiles.CoordinadorEmpresa

            Case Perfiles.GestorColegio

            Case Perfiles.RevisorColegio

            Case Perfiles.AdministradorEmpresa

            Case Perfiles.Auditor

            Case Perfiles.SuperAdmin

            Case Perfiles.Consultor

        End Select

    End Sub
    ''' <summary>
    ''' Shows the company name and returns its method id. Both come from the first row of
    ''' tblEmpresa, so the company must exist.
    ''' </summary>
    Private Function CargarNombreEmpresa(ByVal codigoEmpresa As Integer) As Integer
        Dim servicioCnfEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicioCnfEmp.CargarEmpresa(codigoEmpresa)
        Me.lblNombreE.Text = ds.tblEmpresa(0).nombreEmpresa
        Return ds.tblEmpresa(0).idMetodo
    End Function
    Private Sub CargarNombreMetodo(ByVal codigoMetodo As Integer)
        Dim servicioCnfEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsMetodoEvaluacion = servicioCnfEmp.CargarMetodo(codigoMetodo)
        ' Only the first row's nombreMetodo is shown; any other rows are ignored.
        Me.lblEstandarEval.Text = ds.TblMetodoEvaluacion(0).nombreMetodo
    End Sub
    Private Sub LlenarDatosFrecuencia(ByVal idEmpresa As Integer)
        Dim servicioCnfEmpSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DataSet = servicioCnfEmpSGR.ConsultarFrecuenciaAmenaza(idEmpresa)
        ' If there are no rows, the grid is hidden and the localized lblNoExisteFrecuencias
        ' message is shown. Otherwise the grid is bound and the message label is hidden.
        If ds.Tables(0).Rows.Count <= 0 Then
            Me.gvListaFrecuenciaAmenaza.Visible = False
            Me.lblFrecuenciaAmenaza.Text = String.Format(GetLocalResourceObject("lblNoExisteFrecuencias"))
            Me.lblFrecuenciaAmenaza.Visible = True
        Else
            Me.gvListaFrecuenciaAmenaza.DataSource = ds
            Me.gvListaFrecuenciaAmenaza.DataBind()
            Me.gvListaFrecuenciaAmenaza.Visible = True
            Me.lblFrecuenciaAmenaza.Visible = False
        End If

    End Sub



    Protected Sub gvListaFrecuenciaAmenaza_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaFrecuenciaAmenaza.RowCommand


        ' IdEmpresa is read again from the query string. It is still there because the postback
        ' goes back to the same URL.
        Dim empresaSolicitada As Integer = Request("IdEmpresa")
        If e.CommandName = "EDITAR" Then
            ' CommandArgument is converted to an integer frequency id, which is passed to the edit
            ' page with the company id.
            Dim idFrecuencia As Integer = e.CommandArgument
            Response.Redirect("EditarFrecuenciaAmenaza.aspx?IdFrecuencia=" + idFrecuencia.ToString() + "&IdEmpresa=" + empresaSolicitada.ToString())
        End If


    End Sub
    Protected Sub gvListaFrecuenciaAmenaza_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaFrecuenciaAmenaza.PageIndexChanging

        ' The data source is not kept between requests, so the data is fetched again for the
        ' idEmpresa restored in Page_Load before the new page index is bound.
        Dim servicioCnfEmpSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DataSet = servicioCnfEmpSGR.ConsultarFrecuenciaAmenaza(idEmpresa)
        Me.gvListaFrecuenciaAmenaza.PageIndex = e.NewPageIndex
        Me.gvListaFrecuenciaAmenaza.DataSource = ds
        Me.gvListaFrecuenciaAmenaza.DataBind()

    End Sub
    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' The fields used here were restored from the hidden labels earlier in this request.
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdMetodo=" + idMetodo.ToString())
    End Sub
    Protected Sub btnReporte_Click(sender As Object, e As System.EventArgs) Handles btnReporte.Click
        Dim empresaSolicitada As Integer = Request("IdEmpresa")
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteFrecuenciaAmenaza.aspx?IdEmpresa=" + empresaSolicitada.ToString())
    End Sub
End Class
