Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI
Imports System.Web.UI.WebControls
Partial Class ListarAgentesRERO
    Inherits BasePage

    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        'Oculta el componente de errores.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            'Carga la información de los agentes generadores.
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosAgentes(CInt(Request("IdEmpresa")))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If
            lblIdEmpresa.Text = Request("IdEmpresa")

        End If

        'Si la página está en su segunda petición, se recupera el identificador de la empresa.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub

    ''' <summary>
    ''' Carga el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa que se va a cargar.</param>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim logicaConfEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = logicaConfEmpresa.CargarEmpresa(IdEmpresa)
        'Cargamos el nombre de la empresa en la ventana.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa


    End Sub

    ''' <summary>
    ''' Obtiene los agentes generadores de la base de datos.
    ''' </summary>
    Private Sub LlenarDatosAgentes(ByVal idEmpresa As Integer)

        Dim logicaElemento As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsAgentes As DsAgenteGenerador = logicaElemento.ConsultarAgentes(idEmpresa)

        'Si el conjunto no contiene registros se muestra el mensaje correspondiente.
        If dsAgentes.Tables(0).Rows.Count <= 0 Then
            gvListaAgentes.Visible = False
            lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste").ToString())
            lblNoAgente.Visible = True

        Else

            'Se enlazan los datos con el grid.
            gvListaAgentes.DataSource = dsAgentes
            gvListaAgentes.DataBind()
            gvListaAgentes.Visible = True
            lblNoAgente.Visible = False

        End If

    End Sub

    
    Protected Sub gvListaAgentes_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAgentes.RowDataBound

        'Verifica el tipo de agente de acuerdo al identificador del grid.
        If (e.Row.RowType = DataControlRowType.DataRow) Then

            Dim lblCodigoRegistroAgente As Label = CType(e.Row.FindControl("lblInterno"), Label)
            Dim tipoAgente As Label = CType(e.Row.FindControl("lblTipoAgente"), Label)

            If lblCodigoRegistroAgente.Text = Boolean.TrueString Then
                tipoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblInterno").ToString())
            Else
                tipoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExterno").ToString())
            End If

        End If

    End Sub

    ''' <summary>
    ''' Este evento se produce al ir a las diferentes
    ''' paginas del grid.
    ''' </summary>
    Protected Sub gvListaAgentes_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAgentes.PageIndexChanging

        Dim logicaElemento As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsAgentes As DsAgenteGenerador
        If CStr(ViewState("CriterioBusqueda")) = "codigo" Then
            dsAgentes = logicaElemento.BuscarAgentePorIdentificador(CInt(ViewState("TextoBusqueda")), idEmpresa)
        ElseIf CStr(ViewState("CriterioBusqueda")) = "descripcion" Then
            dsAgentes = logicaElemento.BuscarAgentePorNombre(idEmpresa, CStr(ViewState("TextoBusqueda")))
        Else
            dsAgentes = logicaElemento.ConsultarAgentes(idEmpresa)
        End If

        gvListaAgentes.PageIndex = e.NewPageIndex
        gvListaAgentes.DataSource = dsAgentes
        gvListaAgentes.DataBind()

    End Sub

    ''' <summary>
    ''' Busca los agentes generadores que coinciden con
    ''' el criterio de búsqueda seleccionado.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuscar.Click

        Dim logicaElemento As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsAgente As DsAgenteGenerador

        'De acuerdo a la selección del tipo de búsqueda se obtiene
        'la información del agente por código o por descripción
        If rblCriterio.SelectedValue = "codigo" Then

            Dim nuevoCodigoAgente As Integer

            If (Integer.TryParse(txtCriterio.Text, nuevoCodigoAgente)) Then

                nuevoCodigoAgente = CInt(txtCriterio.Text)
                ViewState("CriterioBusqueda") = "codigo"
                ViewState("TextoBusqueda") = nuevoCodigoAgente.ToString()

                dsAgente = logicaElemento.BuscarAgentePorIdentificador(nuevoCodigoAgente, idEmpresa)

                If dsAgente.Tables(0).Rows.Count <= 0 Then
                    gvListaAgentes.Visible = False
                    lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste").ToString())
                    lblNoAgente.Visible = True
                Else

                    'Se enlazan los datos con el grid.
                    gvListaAgentes.DataSource = dsAgente
                    gvListaAgentes.DataBind()
                    gvListaAgentes.Visible = True
                    lblNoAgente.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido").ToString())
                lblCodigoNoValido.Visible = True
                gvListaAgentes.Visible = False

            End If

        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim nombreAgente As String = txtCriterio.Text
            ViewState("CriterioBusqueda") = "descripcion"
            ViewState("TextoBusqueda") = nombreAgente

            dsAgente = logicaElemento.BuscarAgentePorNombre(idEmpresa, nombreAgente)

            If dsAgente.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste").ToString())
                lblNoAgente.Visible = True
            Else
                gvListaAgentes.DataSource = dsAgente
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblNoAgente.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Al dar clic en el botón de volver se redireciona
    ''' a la página de carga masiva referencia
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ReferenciaCodigosCargaMasiva.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
