Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Public Class SeleccionarTipoImpacto
    Inherits BasePage

    Public Shared idEmpresa As Integer
    Public Shared idTipoImpacto As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim empresaId As Integer = Request.Item("idEmpresa")
            ' A value already in lblIdEmpresa wins over the query string.
            If Me.lblIdEmpresa.Text <> "" Then
                empresaId = lblIdEmpresa.Text
            End If
            idEmpresa = empresaId
            EmpresaActual = empresaId
            ' The grid must be bound before ImpactoSeleccionado runs, because that method only
            ' walks rows already present in the grid.
            LlenarDatosImpactos()
            CargarNombreEmpresa(empresaId)
            ImpactoSeleccionado()
            Permisos()
        End If
    End Sub

    ''' <summary>
    ''' Empresa con la que trabaja esta página
    ''' </summary>
    Private Property EmpresaActual As Integer
        Get
            ' ViewState keeps the company across postbacks; before it is set, CInt of the missing
            ' entry gives 0.
            Return CInt(ViewState("idEmpresa"))
        End Get
        Set(ByVal value As Integer)
            ViewState("idEmpresa") = value
        End Set
    End Property

    ''' <summary>
    ''' Permite deshabilitar controles dependiendo del perfil
    ''' </summary>
    Private Sub Permisos()
        Dim datosSesion As Sesion = Session.Item(WebCambios.DATOS_SESION)
        ' ConsultaCentral leaves every control enabled; only the regional and terrero query
        ' profiles lose the save button, and other profiles are untouched.
        Select Case datosSesion.IdPerfil
            Case TipoPerfil.ConsultaCentral
            Case TipoPerfil.ConsultaRegional, TipoPerfil.ConsultaTerrero
                Me.btnGuarda.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' verifica si existe algun impacto selecionado para poder marcar los checkbox
    ''' </summary>
    Private Sub ImpactoSeleccionado()

        Dim daoImpacto As New DaoTipoImpacto
        Dim dsTipoImpacto As DataSet = daoImpacto.TipoImpactoEnRangoPerdida(EmpresaActual)
        Dim ckImpacto As CheckBox


        ' This only ticks boxes and never clears them, so a box already ticked stays ticked even
        ' if the type is no longer stored.
        For Each fila As GridViewRow In gvListaImpactos.Rows
            For Each Tipo As DataRow In dsTipoImpacto.Tables(0).Rows

                ' Column 1 of the grid must hold the type id for this match and for the save to
                ' work.
                If fila.Cells(1).Text = Tipo("idTipoImpacto") Then
                    ckImpacto = (CType(fila.FindControl("ckImpacto"), CheckBox))
                    ckImpacto.Checked = True

                    ' Leaves only the inner loop; the next grid row is still checked.
                    Exit For
                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(empresaId)
        ' Takes the first row of the result, so the company must exist.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Nombre: LlenarDatosImpactos()
    ''' Definición: Carga los datos de los tipos de impactos
    ''' </summary>
    Private Sub LlenarDatosImpactos()
        Dim daoImpacto As New DaoTipoImpacto

        Dim dsTipoImpacto As DataSet = daoImpacto.ListarTipoImpacto()

        Dim tipoImpacto As DataTable = dsTipoImpacto.Tables(0)

        If tipoImpacto.Rows.Count <= 0 Then

            Me.gvListaImpactos.Visible = False
            Me.lblNoImpacto.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
            Me.lblNoImpacto.Visible = True
        Else
            Me.gvListaImpactos.DataSource = dsTipoImpacto
            Me.gvListaImpactos.DataBind()
            Me.gvListaImpactos.Visible = True
            Me.lblNoImpacto.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Nombre: gvListaImpactos_RowCommand()
    ''' Definición: evento que se gatilla con los comandos del gridview listado de impactos
    ''' Parámetros: ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs
    ''' </summary>
    Protected Sub gvListaImpactos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaImpactos.RowCommand

        ' The company comes from the query string here, not from EmpresaActual.
        Dim idEmpresa As Integer = Request.Item("IdEmpresa")


        If e.CommandName = "CONFIGURAR" Then
            ' CommandArgument carries the type id of the clicked row.
            Dim idTipoImpacto As Integer = e.CommandArgument
            Response.Redirect("ListarRangosPerdida.aspx" & "?idTipoImpacto=" & idTipoImpacto & "&idEmpresa=" & idEmpresa)
        End If

    End Sub

    ''' <summary>
    ''' Nombre: gvListaImpactos_PageIndexChanging()
    ''' Definición: evento que se gatilla al cmabiar de paginas el gridview gvListaImpacto
    ''' Parámetros: ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs
    ''' </summary>
    Protected Sub gvListaImpactos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaImpactos.PageIndexChanging
        Dim daoimpacto As New DaoTipoImpacto
        Dim dsTipoImpacto As DataSet = daoimpacto.ListarTipoImpacto()

        ' Binds the full list again, so a filter from the search is not kept on the new page.
        Me.gvListaImpactos.PageIndex = e.NewPageIndex
        Me.gvListaImpactos.DataSource = dsTipoImpacto
        Me.gvListaImpactos.DataBind()
        ImpactoSeleccionado()
    End Sub

    ''' <summary>
    ''' Nombre: btnBuscar_Click()
    ''' Definición: evento que se gatilla al ejecutar busqueda por código ,descripcion ó traer todo el listado 
    ''' Parámetros: ByVal sender As Object, ByVal e As System.EventArgs
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim daoTipoImpacto As New DaoTipoImpacto

        Dim codigoTipoImpacto As Integer
        Dim dsTipoImpacto As DataSet

        Select Case rblCriterio.SelectedValue
            Case Is = "codigo"

                ' A code that is not a whole number shows the invalid-code message and leaves the
                ' grid with its previous rows.
                If Int32.TryParse(txtCriterio.Text, codigoTipoImpacto) Then

                    codigoTipoImpacto = CInt(txtCriterio.Text)
                    dsTipoImpacto = daoTipoImpacto.ConsultarTipoImpactoPorId(codigoTipoImpacto)
                    If dsTipoImpacto.Tables(0).Rows.Count <= 0 Then
                        Me.gvListaImpactos.Visible = False
                        Me.lblNoImpacto.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
                        Me.lblNoImpacto.Visible = True
                    Else
                        Me.gvListaImpactos.DataSource = dsTipoImpacto
                        Me.gvListaImpactos.DataBind()
                        Me.gvListaImpactos.Visible = True
                        Me.lblNoImpacto.Visible = False
                        Me.lblCodigoNoValido.Visible = False
                    End If

                Else
                    lblCodigoNoValido.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"), String))
                    Me.lblCodigoNoValido.Visible = True
                    Me.gvListaImpactos.Visible = True
                End If

            ' Any other value of rblCriterio binds nothing new, but the ticks below are still
            ' reapplied.
            Case Is = "descripcion"

                dsTipoImpacto = daoTipoImpacto.ConsultarTipoImpactoPorNombre(txtCriterio.Text)
                If dsTipoImpacto.Tables(0).Rows.Count <= 0 Then
                    Me.gvListaImpactos.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                    Me.lblNoImpacto.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
                    Me.lblNoImpacto.Visible = True
                Else
                    Me.gvListaImpactos.DataSource = dsTipoImpacto
                    Me.gvListaImpactos.DataBind()
                    Me.gvListaImpactos.Visible = True
                    Me.lblNoImpacto.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                End If

        End Select

        ' Binding new rows resets their checkboxes, so stored selections are ticked again.
        ImpactoSeleccionado()

    End Sub

    ''' <summary>
    ''' Nombre: btnAgregarImpacto_Click()
    ''' Definición: evento que solicita la agregacion de un nuevo tipo de impactos
    ''' Parámetros: ByVal sender As Object, ByVal e As System.EventArgs
    ''' </summary>
    Protected Sub btnAgregarImpacto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarImpacto.Click
        Response.Redirect("TipoImpacto.aspx" & "?IdEmpresa=" & EmpresaActual)

    End Sub


    ''' <summary>
    ''' Nombre: btnVolver_Click()
    ''' Definición: evento que devuelve a la pantalla Elementos del sgr
    ''' Parámetros: ByVal sender As Object, ByVal e As System.EventArgs
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Dim empresaId As Integer = Request.Item("IdEmpresa")
        idEmpresa = empresaId
        Response.Redirect("~/Configuracion/ElementosSGR.aspx" & "?IdEmpresa=" & empresaId)

    End Sub

    ''' <summary>
    ''' Nombre: btnReporte_Click()
    ''' Definición: evento que lanza el reporte de tipos de impacto
    ''' Parámetros: ByVal sender As Object, ByVal e As System.EventArgs
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim idEmpresa As Integer = Request.Item("IdEmpresa")
        Response.Redirect("~/Reportes/ConfiguracionEmpresa/ReporteTipoImpacto.aspx" & "?IdEmpresa=" & idEmpresa)
    End Sub


    ''' <summary>
    ''' Nombre: btnGuarda_Click()
    ''' Definición: Guarda el Tipo de impacto por empresa 
    ''' Parámetros: ByVal sender As Object, ByVal e As System.EventArgs
    ''' </summary>
    Private Sub btnGuarda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuarda.Click

        Dim daoTipoImpacto As New DaoTipoImpacto
        Dim selected As Integer = 0
        Dim codigoImpacto As Integer
        Dim empresaId As Integer = EmpresaActual
        lblImpactoNoConfigurado.Visible = False

        ' Only rows in the grid as now shown (current page and current search filter) are saved;
        ' types on other pages or filtered out keep their stored state.
        For Each filas As GridViewRow In gvListaImpactos.Rows
            codigoImpacto = CInt(filas.Cells.Item(1).Text)
            ' Row code 1 always stays ticked and is saved as selected for the company, whatever
            ' the user did with its checkbox.
            If codigoImpacto = 1 Then 'Un valor igual a 1, significa que el impacto no tiene perdidas asociadas
                CType(filas.FindControl("ckImpacto"), CheckBox).Checked = True
                'Cuando se selecciona SIN PERDIDA, se guardar el impacto para toda la Empresa 
                daoTipoImpacto.GuardaTipoImpactoSeleccionado(empresaId, 1, 1)
            Else
                If CType(filas.FindControl("ckImpacto"), CheckBox).Checked = True Then
                    selected = daoTipoImpacto.GuardaTipoImpactoSeleccionado(empresaId, codigoImpacto, 1)
                    ' The message is written only when the save returns 0, and once visible it
                    ' stays visible for the rest of the loop.
                    If selected = 0 Then
                        lblImpactoNoConfigurado.Text = GetGlobalResourceObject("MensajeError", "errTipoImpactoNoConfigurado") & " [Tipo Impacto Nro.: " & codigoImpacto & "]"
                        Me.lblImpactoNoConfigurado.Visible = True
                    End If
                Else
                    ' Unticked rows are saved with 0, so un-ticking a type removes it from the
                    ' company's selection.
                    daoTipoImpacto.GuardaTipoImpactoSeleccionado(empresaId, codigoImpacto, 0)
                End If
            End If
        Next
        ' Ticks are applied again from what is now stored for the company.
        ImpactoSeleccionado()
    End Sub

End Class
