#Region "Importaciones de librerias"
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionElementoSGR
Imports com.alvozo.comunes
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
#End Region

''' <summary>
''' Web page that lists the loss ranges for one company and one impact type. On the first load it
''' fills the labels and the grid. After that it reads the company and method ids back from hidden
''' labels, so the row, paging and button handlers can rebuild their redirect URLs.
''' </summary>
Public Class ListarRangosPerdida
    Inherits BasePage

    Public idEmpresa As Integer
    Dim idMetodo As Integer
    ''' <summary>
    ''' Kept as the raw query-string text. It is re-read on every request, postbacks included, and
    ''' compared with the number 1 through VB's implicit conversion.
    ''' </summary>
    Dim idTipoImpacto As String


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' Read before the postback check so every handler sees the current impact type.
        idTipoImpacto = Request.Item("idTipoImpacto")

        If Not IsPostBack Then

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CInt(Request("idEmpresa"))
                Me.CargarNombreEmpresa(idEmpresa)
                Me.LlenarDatosRangos(idEmpresa)
                Me.CargarNombreMetodo(idMetodo)
                Me.CargarNombreTipoImpacto()


            End If

            ' If the query string has no IdEmpresa, both labels get "0" from the unset fields.
            Me.lblIdMetodo.Text = idMetodo
            Me.lblIdEmpresa.Text = idEmpresa

            Permisos()
        End If

        ' Labels keep their text in view state, so on postbacks the ids come back from them
        ' instead of being reloaded from the query string.
        If Me.lblIdMetodo.Text <> "" Then
            idMetodo = CInt(Me.lblIdMetodo.Text)
        End If
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub Permisos()
        Dim datosSesion As Sesion
        datosSesion = Session(WebCambios.DATOS_SESION)

        ' Profile 13 changes nothing; profiles 3 and 6 get a disabled configure button. Any other
        ' profile keeps the markup defaults.
        Select Case datosSesion.IdPerfil
            Case 13

            Case 3, 6
                Me.btnConfigurar.Enabled = False

        End Select
    End Sub

    Private Sub LlenarDatosRangos(ByVal idEmpresa As Integer)
        Dim bl_rango As IConfiguracionElementoSGR
        Dim ds_rango As DsRangoPerdida

        bl_rango = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ds_rango = bl_rango.ConsultarRangos(idEmpresa, idTipoImpacto)

        ' Exactly one of the two buttons shows. With zero rows, configuring is offered; with one
        ' or more rows, only the report is offered.
        Me.btnConfigurar.Visible = ds_rango.Tables(0).Rows.Count = 0
        Me.btnReporte.Visible = Not Me.btnConfigurar.Visible

        If ds_rango.Tables(0).Rows.Count <= 0 Then
            Me.gvListaRangoPerdida.Visible = False
            Me.lblRangoPerdida.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblRangoPerdida.Visible = True
        Else
            'Ocultar columnas de impacto ya que se debe permitir la consulta de impacto monetario para crudo
            Me.gvListaRangoPerdida.Columns(2).Visible = idTipoImpacto = 1
            Me.gvListaRangoPerdida.Columns(3).Visible = idTipoImpacto = 1
            Me.gvListaRangoPerdida.Columns(4).Visible = idTipoImpacto = 1
            Me.lblMillon.Visible = idTipoImpacto = 1

            Me.gvListaRangoPerdida.DataSource = ds_rango
            Me.gvListaRangoPerdida.DataBind()
            Me.gvListaRangoPerdida.Visible = True
            Me.lblRangoPerdida.Visible = False
        End If
    End Sub

    Protected Sub gvListaRangoPerdida_RowCommand(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRangoPerdida.RowCommand
        Try
            Dim bl As IConfiguracionElementoSGR

            ' The command argument carries the range id. It is passed on as IdRango despite the
            ' local name.
            If e.CommandName = "EDITAR" Then
                Dim idBorrar As Integer = CInt(e.CommandArgument)
                Response.Redirect("EditarRangoPerdida.aspx?IdRango=" & idBorrar & "&IdEmpresa=" & idEmpresa & "&idTipoImpacto=" & idTipoImpacto)
            End If

            If e.CommandName = "ELIMINAR" Then
                Dim idBorrar As Integer = CInt(e.CommandArgument)
                bl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
                ' After deleting, the page redirects to itself with the same parameters, so the
                ' grid is reloaded from the data source. Response.Redirect ends the request, and
                ' the handler only catches ExceptionLogicaNegocio.
                bl.EliminarRango(idBorrar)
                Response.Redirect("ListarRangosPerdida.aspx?IdEmpresa=" & idEmpresa & "&IdMetodo=" & idMetodo & "&idTipoImpacto=" & idTipoImpacto)

            End If
        Catch ex As ExceptionLogicaNegocio
            ' Business-rule failures from the delete are shown in the error control instead of
            ' being raised.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub
    ''' <summary>
    ''' The data set is not kept between requests, so each page change queries the ranges again
    ''' before rebinding at the new index.
    ''' </summary>
    Protected Sub gvDatos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaRangoPerdida.PageIndexChanging
        Dim bl_rango As IConfiguracionElementoSGR
        Dim ds_rango As DsRangoPerdida

        bl_rango = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ds_rango = bl_rango.ConsultarRangos(idEmpresa, idTipoImpacto)

        gvListaRangoPerdida.PageIndex = e.NewPageIndex
        gvListaRangoPerdida.DataSource = ds_rango
        gvListaRangoPerdida.DataBind()
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresaCargar As Integer)

        Dim bl As IConfiguracionEmpresa
        Dim ds As DsEmpresa
        bl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ds = bl.CargarEmpresa(idEmpresaCargar)

        ' Uses the first company row only. Besides the name, it stores the company's method id in
        ' the field and in its label.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
        idMetodo = ds.tblEmpresa(0).idMetodo
        Me.lblIdMetodo.Text = idMetodo
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionarTipoImpacto.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Private Sub CargarNombreMetodo(ByVal idMetodoCargar As Integer)
        Dim bl As IConfiguracionEmpresa
        Dim ds As DsMetodoEvaluacion

        bl = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ds = bl.CargarMetodo(idMetodoCargar)

        Me.lblNombreMetodo.Text = ds.TblMetodoEvaluacion(0).nombreMetodo

    End Sub

    Private Sub CargarNombreTipoImpacto()
        Dim tipoImpacto As New DaoTipoImpacto
        Dim ds_tipoImpacto As DataSet
        ds_tipoImpacto = tipoImpacto.ConsultarTipoImpactoPorId(idTipoImpacto)
        ' Shows the "descripcion" of the first row returned for the impact type.
        lblNombreTipoImpacto.Text = ds_tipoImpacto.Tables(0).Rows(0).Item("descripcion")
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteRangosPerdida.aspx?IdEmpresa=" & idEmpresa & "&idTipoImpacto=" & idTipoImpacto)

    End Sub

    ''' <summary>
    ''' Returns True as soon as a row of the company's impact types matches idTipoImpacto. If rows
    ''' exist but none match, the loop ends and the function returns VB's default, False.
    ''' </summary>
    Private Function ExisteTipoImpacto() As Boolean
        Dim DaorangoPerdida As New DaoRangoPerdida
        Dim ds_tipoImpacto As DataSet

        ds_tipoImpacto = DaorangoPerdida.ConsultarTipoImpacto(idEmpresa)

        If ds_tipoImpacto.Tables(0).Rows.Count > 0 Then
            For Each row As DataRow In ds_tipoImpacto.Tables(0).Rows
                If row("idTipoImpacto") = idTipoImpacto Then
                    Return True
                End If

            Next
        Else
            Return False
        End If

    End Function

    Private Sub btnConfigurar_Click(sender As Object, e As EventArgs) Handles btnConfigurar.Click
        Dim DaorangoPerdida As New DaoRangoPerdida


        ' The impact type is only added when it is not yet registered for the company. Its label
        ' text from the first load is used as the name.
        If Not ExisteTipoImpacto() Then
            DaorangoPerdida.AgregaTipoImpacto(idEmpresa, lblNombreTipoImpacto.Text, idTipoImpacto)
            Me.LlenarDatosRangos(idEmpresa)

            ' Set after the reload, these override whatever the row count made LlenarDatosRangos
            ' choose: configuring is hidden and the report is shown.
            Me.btnConfigurar.Visible = False
            Me.btnReporte.Visible = True
        End If

    End Sub

End Class
