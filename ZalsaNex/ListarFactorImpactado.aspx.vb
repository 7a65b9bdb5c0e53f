Imports System.Data
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

Partial Public Class ListarFactorImpactado
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idFactorI As Integer
#Region "Declaracion de Variables"

    ''' <summary>
    ''' Runs on every request; the first request copies the company id into lblIdEmpresa, whose
    ''' stored state carries it across postbacks, and fills the company name, the grid and the
    ''' permission settings.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Hidden at the start of each request, so an error shown earlier disappears; only a
        ' business exception caught in gvListaFactorI_RowCommand shows it again.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                idEmpresa = CInt(lblIdEmpresa.Text)

                CargarNombreEmpresa(idEmpresa)
                LlenarDatosFactorI(idEmpresa)
            End If

            Permisos()
        End If
        ' Fields reset on every request, so idEmpresa is rebuilt from the label here; paging and
        ' btnAceptar_Click rely on this value. If the label is empty, idEmpresa stays 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub
#End Region

#Region "Metodos de Negocio"
    ''' <summary>
    ''' Profiles 3 and 6 get btnAceptar disabled; profile 13 and every other profile leave it as it
    ''' is. gvListaFactorI_RowDataBound applies the same profile split to the delete link.
    ''' </summary>
    Private Sub Permisos()
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Select Case sesion.IdPerfil
            Case 13
            Case 3, 6
                btnAceptar.Enabled = False
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim cls As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dstEmpresa As DsEmpresa = cls.CargarEmpresa(IdEmpresa)
        ' Reads only the first row of tblEmpresa, so the lookup must return at least one row.
        lblNombreEmpresa.Text = dstEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Protected Sub LlenarDatosFactorI(ByVal idEmpresa As Integer)
        Dim clsConfigR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dst As DataSet = clsConfigR.ConsultarFactorI(idEmpresa)

        gvListaFactorI.DataSource = dst
        gvListaFactorI.DataBind()

        ' With zero rows, the grid is hidden and lbFactorI shows the "lblNoExiste" text from the
        ' "Idioma" resource file instead.
        If dst.Tables(0).Rows.Count <= 0 Then
            gvListaFactorI.Visible = False
            lbFactorI.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
            lbFactorI.Visible = True
        Else
            gvListaFactorI.DataSource = dst
            gvListaFactorI.DataBind()
            gvListaFactorI.Visible = True
            lbFactorI.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' CommandArgument carries the row's record id. For example, EDITAR on record 7 of company 2
    ''' goes to "EditarFactorImpactado.aspx?IdFactorI=7&amp;IdEmpresa=2". ELIMINAR deletes the
    ''' record and reloads this page, so the list is queried again.
    ''' </summary>
    Protected Sub gvListaFactorI_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaFactorI.RowCommand
        idEmpresa = CInt(lblIdEmpresa.Text)

        Try
            If e.CommandName = "EDITAR" Then
                Dim idRegistro As Integer
                idRegistro = CInt(e.CommandArgument)
                Response.Redirect("EditarFactorImpactado.aspx?IdFactorI=" & idRegistro & "&IdEmpresa=" & idEmpresa)

            ElseIf e.CommandName = "ELIMINAR" Then
                Dim idRegistro As Integer
                idRegistro = CInt(e.CommandArgument)
                Dim clsConfigR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
                clsConfigR.EliminarFactorI(idRegistro)
                Response.Redirect("ListarFactorImpactado.aspx?IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The grid keeps no data source between requests, so each page change queries again using the
    ''' idEmpresa set in Page_Load.
    ''' </summary>
    Protected Sub gvListaFactorI_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaFactorI.PageIndexChanging
        Dim clsConfigR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dst As DataSet = clsConfigR.ConsultarFactorI(idEmpresa)
        gvListaFactorI.PageIndex = e.NewPageIndex
        gvListaFactorI.DataSource = dst
        gvListaFactorI.DataBind()
    End Sub
    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        idEmpresa = CInt(lblIdEmpresa.Text)
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnAceptar_Click(sender As Object, e As System.EventArgs) Handles btnAceptar.Click
        ' Sends only the company id, with no IdFactorI.
        Response.Redirect("EditarFactorImpactado.aspx?idEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' For profiles 3 and 6, each data row's lnkEliminar is disabled and its client-side click
    ''' script is cleared, so the link does nothing in the browser. Header and footer rows are
    ''' skipped.
    ''' </summary>
    Private Sub gvListaFactorI_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaFactorI.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnkEliminar As LinkButton = CType(e.Row.FindControl("lnkEliminar"), LinkButton)
            Dim sesionActual As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

            Select Case (sesionActual.IdPerfil)
                Case 13
                Case 3, 6
                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""
            End Select
        End If
    End Sub
#End Region
End Class
